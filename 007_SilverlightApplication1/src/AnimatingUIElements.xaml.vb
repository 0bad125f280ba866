Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Media.Animation

Partial Public Class AnimatingUIElements
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs after the first pass ends, so that pass keeps its XAML timing; then the storyboard starts
    ''' again, reversing and repeating forever.
    ''' </summary>
    Private Sub ImageStoryBoard_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageStoryBoard.Completed
        With Me.ImageStoryBoard
            .AutoReverse = True
            .RepeatBehavior = RepeatBehavior.Forever
            .Duration = New TimeSpan(0, 0, 5)
            .Begin()

        End With


    End Sub
End Class

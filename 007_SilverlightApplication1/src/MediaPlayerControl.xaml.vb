' Wires three buttons to the Media1 element's Play, Pause and Stop calls, and reports any playback
' failure from that element to the user in a message box.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Media.Animation

Partial Public Class MediaPlayerControl
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PlayButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles PlayButton.Click
        Media1.Play()
    End Sub

    Private Sub PauseButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles PauseButton.Click
        Media1.Pause()
    End Sub

    ''' <summary>
    ''' Stop, unlike Pause, returns playback to the start of the media.
    ''' </summary>
    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles StopButton.Click
        Media1.Stop()
    End Sub

    ''' <summary>
    ''' Shows the failure's exception text to the user; no retry or other recovery happens here.
    ''' </summary>
    Private Sub Media1_MediaFailed(ByVal sender As System.Object, ByVal e As System.Windows.ExceptionRoutedEventArgs) Handles Media1.MediaFailed
        MessageBox.Show(e.ErrorException.Message)
    End Sub
End Class

' Dialog that shows error text built from an exception, a missing page address, or a message and
' details, and closes when OK is clicked.
Imports System.Windows
Imports System.Windows.Controls

Public Partial Class ErrorWindow
    Inherits ChildWindow

    Public Sub New(ByVal e As Exception)
        Me.InitializeComponent()
        ' A null exception leaves the text box unchanged.
        If e IsNot Nothing Then
            ErrorTextBox.Text = e.Message & Environment.NewLine & Environment.NewLine & e.StackTrace
        End If
    End Sub

    Public Sub New(ByVal uri As System.Uri)
        Me.InitializeComponent()
        If uri IsNot Nothing Then
            ErrorTextBox.Text = "Page not found: """ & uri.ToString() & """"
        End If
    End Sub
    ''' <summary>
    ''' Null arguments concatenate as empty text.
    ''' </summary>
    Public Sub New(ByVal message As String, ByVal details As String)
        Me.InitializeComponent()
        ErrorTextBox.Text = message & Environment.NewLine & Environment.NewLine & details
    End Sub

    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As RoutedEventArgs)
        ' Setting DialogResult closes the child window.
        Me.DialogResult = True
    End Sub

End Class

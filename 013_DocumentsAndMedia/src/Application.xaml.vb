Imports System.Windows

''' <summary>
''' Interaction logic for Application.xaml
''' </summary>
Partial Public Class Application

    ''' <summary>
    ''' Opens the window the first command-line argument names (PlayingMedia, RichTextBoxDemo,
    ''' ViewingImages or XpsViewer); without an argument, the StartupUri of Application.xaml.
    ''' </summary>
    Private Sub Application_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
        If e.Args.Length > 0 Then
            Me.StartupUri = New Uri(e.Args(0) & ".xaml", UriKind.Relative)
        End If
    End Sub

End Class

' Lets the user pick a media file in an open-file dialog, assigns it to the Media1 element, and
' drives playback from Play, Pause and Stop buttons. The chosen path is kept in sourceMedia, which
' gates each playback button.
Imports System.Windows
Imports System.Windows.Controls.Primitives

'<Snippet2>
Partial Public Class PlayingMedia : Inherits Window
    ''' <summary>
    ''' Stays empty until a file is picked in BrowseButton_Click, so the playback handlers do
    ''' nothing before then.
    ''' </summary>
    Dim sourceMedia As String = String.Empty

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub Media1_MediaEnded(ByVal sender As Object, ByVal e As RoutedEventArgs)
    End Sub

    Private Sub Media1_MediaFailed(ByVal sender As Object, ByVal e As ExceptionRoutedEventArgs)
        ' Shows why a file could not be opened or played in a message box.
        MessageBox.Show(e.ErrorException.Message)
    End Sub

    Private Sub PlayButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        If Not String.IsNullOrEmpty(sourceMedia) Then Me.Media1.Play()
    End Sub

    Private Sub PauseButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        If Not String.IsNullOrEmpty(sourceMedia) Then Me.Media1.Pause()
    End Sub

    Private Sub StopButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        If Not String.IsNullOrEmpty(sourceMedia) Then Me.Media1.Stop()
    End Sub

    Private Sub BrowseButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)

        ' Configure open file dialog box
        Dim dlg As New Microsoft.Win32.OpenFileDialog()
        dlg.Title = "Select a media file"
        dlg.Filter = "Avi & Wmv|*.avi;*.wmv|All files|*.*"
        ' Show open file dialog box
        Dim result? As Boolean = dlg.ShowDialog()

        ' Process open file dialog box results
        If result = True Then
            ' Open document
            sourceMedia = dlg.FileName

            ' RelativeOrAbsolute lets the path become a Uri whether it is full or relative.
            Me.Media1.Source = New Uri(sourceMedia, UriKind.RelativeOrAbsolute)
        End If
    End Sub

End Class
'</Snippet2>

Class MainWindow

    Private Sub OpenFileButton_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles OpenFileButton.Click
        MessageBox.Show(OpenFile(), Title)
    End Sub

    ''' <summary>
    ''' Reads the file named in FileTextBox and returns its text, or "-1" when it can't be read.
    ''' </summary>
    Private Function OpenFile() As String
        Try
            Return System.IO.File.ReadAllText(FileTextBox.Text)
        Catch ex As Exception
            Return "-1"
        End Try
    End Function

End Class

''' <summary>
''' Document implements IDocument by reading an entire text file into Content and writing Content
''' back with append off, so the file is overwritten. Both catch blocks rethrow unchanged, so
''' callers get the original exception.
''' </summary>
Public Class Document
    Implements IDocument

    Public Property Content As String Implements IDocument.Content

    Public Sub Load(fileName As String) Implements IDocument.Load
        Try
            Content = My.Computer.FileSystem.ReadAllText(fileName)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub Save(fileName As String) Implements IDocument.Save
        Try
            My.Computer.FileSystem.WriteAllText(fileName, Content, False)
        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class

' Loads and saves the whole content of RichTextBox1 as XAML, through a TextRange that runs from
' the document's start to its end.
Imports System.IO
Imports System.Windows
Imports System.Windows.Documents

Partial Public Class RichTextBoxDemo : Inherits Window
    Private Sub LoadDocument(ByVal fileName As String)
        ' A missing file leaves the box unchanged.
        If System.IO.File.Exists(fileName) Then
            Dim myTextRange As TextRange = New TextRange(RichTextBox1.Document.ContentStart, RichTextBox1.Document.ContentEnd)
            Using fileStream As FileStream = New FileStream(fileName, FileMode.OpenOrCreate)
                myTextRange.Load(fileStream, DataFormats.Xaml)
            End Using
        End If
    End Sub

    Private Sub SaveDocument(ByVal fileName As String)
        Dim myTextRange As TextRange = New TextRange(RichTextBox1.Document.ContentStart, RichTextBox1.Document.ContentEnd)
        ' Create truncates an existing file, so no bytes from a longer earlier save remain.
        Using fileStream As FileStream = New FileStream(fileName, FileMode.Create)
            myTextRange.Save(fileStream, DataFormats.Xaml)
        End Using
    End Sub

End Class

Imports System.Windows
Imports System.Windows.Xps.Packaging
Imports System.IO.Packaging
'<Snippet5>
Partial Public Class XpsViewer
    Private Sub XpsViewer_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        ' Specify the URI to open.
        ' Change to the Uri of your document.
        Dim fileName As String = "C:\MyTestDoc.xps"

        ' Open the Xps file.
        Dim myXpsDocument As XpsDocument = New XpsDocument(fileName, IO.FileAccess.Read)

        ' Display the contents of the package in the viewer control.
        Me.DocumentViewer1.Document = myXpsDocument.GetFixedDocumentSequence()

    End Sub
End Class
'</Snippet5>

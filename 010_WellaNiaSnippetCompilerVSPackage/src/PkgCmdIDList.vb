''' <summary>
''' Holds the command ID that, together with the command-set GUID, identifies the tool-window menu
''' command.
''' </summary>
Friend Class PkgCmdIDList
    Public Const cmdidSnippetCompiler As UInteger = &H101

    Private Sub New()
    End Sub
End Class

''' <summary>
''' Holds the GUID strings that register the package, its command set and the tool window, plus the
''' command-set GUID parsed once for building command IDs.
''' </summary>
Friend Class GuidList
    Public Const guidSnippetCompilerVSPackagePkgString As String = "d9b1256c-7f36-42a0-bf10-92fba749a91b"
    Public Const guidSnippetCompilerVSPackageCmdSetString As String = "725a2795-9d97-42b0-b9d3-83ab926af73d"
    Public Const guidToolWindowPersistanceString As String = "74892128-2fd2-4353-b2e7-3c09c059ab81"

    Public Shared ReadOnly guidSnippetCompilerVSPackageCmdSet As New Guid(guidSnippetCompilerVSPackageCmdSetString)

    Private Sub New()
    End Sub
End Class

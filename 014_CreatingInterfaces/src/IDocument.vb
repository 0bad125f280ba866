''' <summary>
''' Contract with a string Content and file-name Load and Save members; it also nests an empty
''' class, Test.
''' </summary>
Public Interface IDocument
    Property Content As String
    Sub Load(fileName As String)
    Sub Save(fileName As String)

    Class Test
    End Class
End Interface

' Abstract base for the Work and Personal classes, which inherit these names and may override the
' first-and-last-name text.
Namespace People
Public MustInherit Class Person
    Public Property FirstName As String
    Public Property LastName As String

    Public Overrides Function ToString() As String
        Return FirstName & " " & LastName
    End Function
End Class
End Namespace

' Work employee whose text form puts its title, first name and last name in that order, separated
' by spaces.
Namespace People.Work
Public Class Employee
    Inherits Person

    Public Property Title() As String
    Public Overrides Function ToString() As String
        Return Title & " " & FirstName & " " & LastName
    End Function

End Class
End Namespace

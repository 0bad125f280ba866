' Work customer, a Person with a company name whose text form is its last name followed by "from"
' and the company.
Namespace People.Work
Public Class Customer
    Inherits Person

    Public Property CompanyName As String

    Public Overrides Function ToString() As String
        Return LastName & " from " & CompanyName
    End Function
End Class
End Namespace

''' <summary>
''' Holds a company name and a contact name as auto-implemented string properties.
''' </summary>
Public Class Customer
    Public Property CompanyName As String
    Public Property ContactName As String

End Class

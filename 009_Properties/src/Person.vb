''' <summary>
''' Stores a first and a last name as auto-implemented string properties.
''' </summary>
Public Class Person
    Public Property FirstName As String
    Public Property LastName As String


End Class

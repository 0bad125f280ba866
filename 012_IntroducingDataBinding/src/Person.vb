''' <summary>
''' Represents a person.
''' Person has no change notification, so property edits made after binding do not refresh bound
''' controls.
''' </summary>
Public Class Person
    Public Property FirstName As String
    Public Property LastName As String
    Public Property Age As Integer
End Class

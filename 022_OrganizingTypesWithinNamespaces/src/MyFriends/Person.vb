' Separate Person type in its own MyFriends namespace, showing first and last name.
Namespace MyFriends
Public Class Person
    Public Property FirstName As String
    Public Property LastName As String

    Public Overrides Function ToString() As String
        ' A Nothing name joins as empty text, so an unset Person prints as a single space.
        Return FirstName & " " & LastName
    End Function
End Class
End Namespace

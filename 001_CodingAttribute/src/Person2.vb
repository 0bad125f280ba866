''' <summary>
''' Holds names; FullName returns last name, a space, then first name, and carries both sample
''' attributes.
''' </summary>
Public Class Person2

    Public Property LastName As String

    Public Property FirstName As String

    <First(), Second()> Public Overridable Function FullName() As String
        Return LastName & " " & FirstName
    End Function
End Class

' Personal contact: a Person that adds an email address and answers IContactable by checking that
' the address is set.
Namespace People.Personal
Public Class Contact
    Inherits People.Person
    Implements IContactable

    Public Property EmailAddress As String
    Public Overrides Function ToString() As String
        ' Keeps the base first-and-last-name text; the email address is not shown.
        Return MyBase.ToString()
    End Function

    Public ReadOnly Property HasEmailAddress() As Boolean Implements IContactable.HasEmailAddress
        Get
            ' Nothing and the empty string both mean no address; any other text, even spaces,
            ' counts as one.
            If String.IsNullOrEmpty(EmailAddress) Then
                Return False
            End If
            Return True
        End Get
    End Property
End Class
End Namespace

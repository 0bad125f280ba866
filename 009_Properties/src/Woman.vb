''' <summary>
''' Stores the first name exactly as given, but the getter returns it with "Mrs." put directly in
''' front, with no space between.
''' </summary>
Public Class Woman
    Private Const Prefix As String = "Mrs."
    Private _firstName As String

    Public Property FirstName As String
        Get
            Return Prefix & _firstName
        End Get
        Set(ByVal value As String)
            Me._firstName = value
        End Set
    End Property

End Class

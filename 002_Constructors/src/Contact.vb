''' <summary>
''' Holds a contact's names, email and address, set through one of three constructors. The
''' parameterless one assigns 100 to a read-only field, prints it and blocks until a console line is
''' read. The others throw ArgumentException for a null or empty surname; the one-argument form
''' blanks the other properties.
''' </summary>
Public Class Contact
    Public Property FirstName As String

    Public Property LastName As String

    Public Property Email As String

    Public Property Address As String

    Private ReadOnly InitializationDemo As Integer
    Public Sub New()
        InitializationDemo = 100
        Console.WriteLine(InitializationDemo.ToString)
        Console.ReadLine()
    End Sub

    Public Sub New(surName As String)

        If String.IsNullOrEmpty(surName) Then
            Throw New ArgumentException("surName")
        End If

        Me.LastName = surName
        Me.FirstName = ""
        Me.Email = ""
        Me.Address = ""

    End Sub


    Public Sub New(ByVal name As String, ByVal surName As String, ByVal emailAddress As String, ByVal homeAddress As String)
        If surName = "" Then
            Throw New ArgumentException("surName")
        End If

        Me.FirstName = name
        Me.LastName = surName
        Me.Email = emailAddress
        Me.Address = homeAddress


    End Sub

End Class

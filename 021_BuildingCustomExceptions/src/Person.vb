''' <summary>
''' Holds two names; FullName returns "Last First", and throws MissingLastNameException when
''' LastName is Nothing or empty.
''' </summary>
Public Class Person

    Public Property FirstName As String
    Public Property LastName As String

    Public Function FullName() As String
        If String.IsNullOrEmpty(LastName) Then
            Throw New MissingLastNameException("Last name not specified")
        End If
        Return LastName & " " & FirstName
    End Function



End Class

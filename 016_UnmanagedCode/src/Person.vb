' Holds a person's first name and age, marking how each converts when marshaled to unmanaged code.
Imports System.Runtime.InteropServices

Public Class Person
    <MarshalAs(UnmanagedType.LPStr)> Private _firstName As String
    ''' <summary>
    ''' SysInt marshals the age as a platform-sized native integer.
    ''' </summary>
    <MarshalAs(UnmanagedType.SysInt)> Private _age As Integer

    Public Property FirstName() As String
        Get
            Return _firstName
        End Get
        Set(ByVal value As String)
            _firstName = value
        End Set
    End Property

    Public Property Age() As Integer
        Get
            Return _age
        End Get
        Set(ByVal value As Integer)
            _age = value
        End Set
    End Property

    ''' <summary>
    ''' The name parameter is marshaled as an ANSI string pointer.
    ''' </summary>
    Public Sub ConvertParameter(<MarshalAs(UnmanagedType.LPStr)> ByVal name As String)

    End Sub
End Class

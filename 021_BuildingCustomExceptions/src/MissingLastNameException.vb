''' <summary>
''' Exception raised for an absent last name; each constructor forwards message, inner exception or
''' serialization data to Exception, so instances can be serialized and rebuilt.
''' </summary>
<Serializable()> _
Public Class MissingLastNameException
    Inherits Exception

    Public Sub New()

    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub


    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub
End Class

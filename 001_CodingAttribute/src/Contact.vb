''' <summary>
''' Overrides FullName only to delegate to Person2, so inherited lookups find Second, not First, on
''' it.
''' </summary>
Public Class Contact
    Inherits Person2

    Public Overrides Function FullName() As String
        Return MyBase.FullName()
    End Function

End Class

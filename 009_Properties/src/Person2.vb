Public Class Person2

    '' Property that stores a field
    Public Property FirstName As String
    Public Property LastName As String

    '• Read-only property that does not store a field but concatenates field values and returns the result of the concatenation
    Public ReadOnly Property FullName As String
        Get
            ' Computed on every read; with both names unset, the result is a single space.
            Return FirstName & " " & LastName
        End Get
    End Property

    '• Write-only property based on a field stored in the class
    Private _fictitiousCounter As Integer

    ''' <summary>
    ''' With no Get, callers can assign the counter but never read it back.
    ''' </summary>
    Public WriteOnly Property FictitiousCounter As Integer
        Set(ByVal value As Integer)
            _fictitiousCounter = value
        End Set
    End Property

End Class

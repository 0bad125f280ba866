''' <summary>
''' Wraps a three-name array in a default indexed property whose get and set index the array
''' directly, so only indexes 0 to 2 are valid.
''' </summary>
Public Class TestDataAccess

    Private listOfNames() As String = {"Marco", "Rinaldi", "VB 2010 Unleashed"}

    ' Indexer
    Default Public Property GetName(ByVal index As Integer) As String
        Get
            Return listOfNames(index)
        End Get
        Set(ByVal value As String)
            listOfNames(index) = value
        End Set
    End Property

End Class

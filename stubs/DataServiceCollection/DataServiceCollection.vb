' Stand-in: the factory that Reference.vb calls as DataServiceCollection.Create(Of T)(), which
' System.Data.Services.Client does not hold. It gives the empty, untracked collection an entity
' starts with; a context that loads the entity fills it.
Imports System.Data.Services.Client

Namespace Global.System.Data.Services.Client

    Friend NotInheritable Class DataServiceCollection

        Private Sub New()
        End Sub

        Public Shared Function Create(Of T)() As DataServiceCollection(Of T)
            Return New DataServiceCollection(Of T)(Nothing, TrackingMode.None)
        End Function

    End Class

End Namespace

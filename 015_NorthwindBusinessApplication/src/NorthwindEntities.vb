Partial Class NorthwindEntities
    ' EF's schema resources and SQLite's integer keys under Mono (stubs/Ef4OnMono), before the first context.
    Shared Sub New()
        Ef4OnMono.EfOnMono.Install()
    End Sub
End Class

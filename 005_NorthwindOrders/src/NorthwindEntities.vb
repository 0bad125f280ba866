Partial Class NorthwindEntities

    ' Mono's System.Data.Entity needs EF's schema resources and SQLite's integer mapping before the first context.
    Shared Sub New()
        Ef4OnMono.EfOnMono.Install()
    End Sub

End Class

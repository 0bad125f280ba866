Imports System.Data.Objects.DataClasses

' The model's CLR types are mapped by attributes: the assembly names its schema.
<Assembly: EdmSchemaAttribute()>

Partial Class NorthwindEntities
    ' EF's schema resources and SQLite's integer keys under Mono (stubs/Ef4OnMono), before the first context.
    Shared Sub New()
        Ef4OnMono.EfOnMono.Install()
    End Sub
End Class

' Holds one untyped Data field that is shared across the assembly through a module.
Namespace People
Module GlobalDeclarations
    Public Data As Object
End Module
End Namespace

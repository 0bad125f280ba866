' Entry point that prints DocumentName's authors, then waits for Enter.
Imports System

Module Module1

    Sub Main()
        ReflectingAttributes.GetMyAttributesComplex()
        Console.ReadLine()
    End Sub

End Module

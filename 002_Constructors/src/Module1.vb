''' <summary>
''' Entry point builds a Contact with the parameterless constructor, then exits.
''' </summary>
Module Module1

    Sub Main()
        Dim myContact As New Contact()
    End Sub

End Module

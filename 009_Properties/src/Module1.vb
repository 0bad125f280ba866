''' <summary>
''' Writes index 2 through the default indexed property, prints indexes 1 and 2, then waits for
''' Enter.
''' </summary>
Module Module1

    Sub Main()
        Dim test As New TestDataAccess
        test.GetName(2) = "Visual Basic 2010 Unleashed"
        Console.WriteLine(test.GetName(1))
        Console.WriteLine(test.GetName(2))
        Console.ReadLine()

    End Sub

End Module

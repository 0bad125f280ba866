''' <summary>
''' Calls FullName on a Person with no last name, so the specific catch runs, placed before the
''' generic one; Finally then waits for Enter.
''' </summary>
Module Module1

    Sub Main()

        Try
            Dim p = New Person()
            Console.WriteLine(p.FullName())
        Catch ex As MissingLastNameException
            Console.WriteLine("ERROR: please specify at least the last name")
        Catch ex As Exception
            Console.WriteLine("Generic error")
            Console.WriteLine(ex.ToString())
        Finally
            Console.ReadLine()
        End Try


    End Sub

End Module

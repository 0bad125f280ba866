''' <summary>
''' Console entry point that loads a file at a fixed path through the IDocument interface, prints
''' its content, then waits for console input.
''' </summary>
Module Module1

    Sub Main()
        Dim docum As IDocument = New Document

        docum.Load("C:\users\someuser\downloads\Win7_Key_Connect.txt")
        System.Console.WriteLine(docum.Content)
        System.Console.Read()


    End Sub

End Module

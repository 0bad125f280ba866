' Shows that assigning one Integer to another copies the value, then multiplies two Doubles,
' pausing for Enter after each part.
Option Strict On
Module Assignments
    Sub DoAssignments()
        Dim i As Integer = 10
        Dim j As Integer = i
        ' Only j changes, so the output is 10 and then 5.
        j = 5
        Console.WriteLine(i)
        Console.WriteLine(j)
        Console.ReadLine()
        Dim x As Double = 567.43
        Dim y As Double = 321.52
        Dim z As Double
        z = x * y
        Console.WriteLine(z)
        Console.ReadLine()
    End Sub
End Module

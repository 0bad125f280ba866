' The program's entry point prints sample values of several value types and the extreme values of
' Integer, Char and Date, then waits for Enter.
Option Strict On
Imports System.Numerics
Module UsingValueTypes
    Sub Main()
        Dim i As Integer = 2
        Dim d As Double = 62223.86
        Dim b As Byte = 0
        ' The c suffix makes this a Char literal, which Option Strict requires here.
        Dim c As Char = "a"c
        Dim m As Decimal = 8743341.353531135D
        Dim t As Boolean = True
        Dim bigi As New BigInteger(800000)
        Console.WriteLine(i)
        Console.WriteLine(d)
        Console.WriteLine(b)
        Console.WriteLine(c)
        Console.WriteLine(t)
        Console.WriteLine(bigi)
        Console.WriteLine(Integer.MinValue)
        Console.WriteLine(Char.MaxValue)
        Console.WriteLine(Date.MaxValue)
        Console.ReadLine()
    End Sub
End Module

' Converts fixed strings to Integer, Boolean and Double with each type's Parse method.
Option Strict On
Option Explicit On
Imports System.Numerics
Module Parsing
    Sub Parser()
        Dim stringValue As String = "1000"
        Dim boolString As String = "True"
        Dim doubleString As String = "123.456"
        Dim i As Integer = Integer.Parse(stringValue)
        Dim b As Boolean = Boolean.Parse(boolString)
        ' Double.Parse reads the decimal separator from the current culture.
        Dim d As Double = Double.Parse(doubleString)
    End Sub
End Module

' Declares native calls into shlwapi and kernel32, plus a console entry point that exercises them.
' Main passes a URL string through UsefulMethods to NativeMethods.PathIsURL, then calls Beep. On a
' zero Beep return it prints the last Win32 error. COMRECT mirrors a native rectangle.
Imports System.Runtime.InteropServices

''' <summary>
''' Offsets 0, 4, 8 and 12 place the four 32-bit fields back to back, 16 bytes in all.
''' </summary>
<StructLayoutAttribute(LayoutKind.Explicit)> _
Public Structure COMRECT

    <FieldOffset(0)> Public Left As Integer
    <FieldOffset(4)> Public Top As Integer
    <FieldOffset(8)> Public Right As Integer
    <FieldOffset(12)> Public Bottom As Integer

    Public Sub New(ByVal leftValue As Integer, ByVal topValue As Integer, ByVal rightValue As Integer, ByVal bottomValue As Integer)
        Left = leftValue
        Top = topValue
        Right = rightValue
        Bottom = bottomValue
    End Sub

End Structure

Module Module1

    Sub Main()
        Dim url As String = "http://www.sample-site.example"
        Dim result As Integer = UsefulMethods.CheckIfPathIsUrl(url)

        Try

        Catch ex As System.Runtime.InteropServices.SEHException
            Console.WriteLine(ex.ErrorCode.ToString)
        Catch generic As Exception

        End Try

        Dim beepResult As Integer = NativeMethods.Beep(100, 100)
        ' Zero from Beep signals failure.
        If beepResult = 0 Then
            Console.WriteLine(System.Runtime.InteropServices.Marshal.GetLastWin32Error)
        End If

        Console.ReadLine()

    End Sub

    Public Declare Function PathIsURL Lib "shlwapi.dll" Alias "PathIsURLA" (ByVal path As String) As Integer

End Module

Friend Class NativeMethods

    ''' <summary>
    ''' The PathIsURLA alias selects the ANSI export, so the path is marshaled as an ANSI string.
    ''' </summary>
    Public Declare Function PathIsURL Lib "shlwapi.dll" Alias "PathIsURLA" (ByVal path As String) As Integer

    ''' <summary>
    ''' Beep(100, 100) sounds 100 Hz for 100 milliseconds.
    ''' </summary>
    Public Declare Function Beep Lib "kernel32.dll" (frequency As UInt32, duration As UInt32) As Integer

    ''' <summary>
    ''' Declare members are implicitly Shared, so the private constructor only blocks instantiation.
    ''' </summary>
    Private Sub New()

    End Sub

End Class

Public Class UsefulMethods

    Public Shared Function CheckIfPathIsUrl(path As String) As Integer
        ' Nonzero means the string has URL form.
        Return NativeMethods.PathIsURL(path)
    End Function

End Class

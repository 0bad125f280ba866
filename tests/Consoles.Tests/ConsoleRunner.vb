Imports System.IO
Imports Microsoft.VisualStudio.TestTools.UnitTesting

''' <summary>
''' Starts a console exe (copied next to the tests by its ProjectReference) with mono, as a user does.
''' </summary>
Module ConsoleRunner

    Function Start(exeName As String, Optional workDir As String = Nothing, Optional ioMap As Boolean = False) As Process
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, exeName) & """") With {
            .UseShellExecute = False,
            .RedirectStandardInput = True,
            .RedirectStandardOutput = True,
            .RedirectStandardError = True,
            .WorkingDirectory = If(workDir, AppDomain.CurrentDomain.BaseDirectory)}
        If ioMap Then psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    ''' <summary>
    ''' Reads the expected lines, checks the program still waits, then gives it Enter; returns what it
    ''' printed after those lines.
    ''' </summary>
    Function ExpectLinesThenEnter(p As Process, ParamArray expected() As String) As String
        Using p
            For Each line In expected
                Assert.AreEqual(line, p.StandardOutput.ReadLine())
            Next
            Assert.IsFalse(p.WaitForExit(500), "the program should wait for Enter")
            p.StandardInput.WriteLine()
            Assert.IsTrue(p.WaitForExit(20000), "the program should end after Enter")
            Assert.AreEqual(0, p.ExitCode, p.StandardError.ReadToEnd())
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

End Module

Imports System.Data.SQLite
Imports System.Diagnostics
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualStudio.TestTools.UnitTesting

''' <summary>The built programs and the fresh northwind.db next to the tests.</summary>
Friend Module NorthwindDatabase

    Friend ReadOnly TestDir As String = Path.GetDirectoryName(GetType(NorthwindDatabase).Assembly.Location)

    ''' <summary>SQLite's native interop library is built for x86_64 only.</summary>
    Friend Sub RequireSQLite()
        If RuntimeInformation.ProcessArchitecture <> Architecture.X64 Then
            Dim reason = "Skipped: SQLite.Interop.dll (System.Data.SQLite 1.0.115.5) exists for x86_64 only, this is " & RuntimeInformation.ProcessArchitecture.ToString()
            Console.WriteLine(reason)
            Assert.Inconclusive(reason)
        End If
    End Sub

    ''' <summary>A private copy of the seeded database, for a test that writes.</summary>
    Friend Function CopyOfDatabase() As String
        Dim copy = Path.Combine(Path.GetTempPath(), "northwind-" & Path.GetRandomFileName() & ".db")
        File.Copy(Path.Combine(TestDir, "northwind.db"), copy)
        Return copy
    End Function

    ''' <summary>The first column of the first row a statement gives on a database file (@p0, @p1, ... take the values).</summary>
    Friend Function Scalar(databaseFile As String, sql As String, ParamArray values() As Object) As Object
        Using connection As New SQLiteConnection("Data Source=" & databaseFile)
            connection.Open()
            Using command As New SQLiteCommand(sql, connection)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    Friend Function EntityConnectionString(model As String, databaseFile As String) As String
        Return String.Format("metadata=res://*/{0}.csdl|res://*/{0}.ssdl|res://*/{0}.msl;provider=System.Data.SQLite.Linq;provider connection string=""data source={1}""", model, databaseFile)
    End Function

    ''' <summary>Runs a built program with mono and returns its output lines.</summary>
    Friend Function RunProgram(exeName As String) As String()
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(TestDir, exeName) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True,
            .WorkingDirectory = TestDir}
        Using p = Process.Start(info)
            Dim errorsRead = p.StandardError.ReadToEndAsync()
            Dim output = p.StandardOutput.ReadToEnd()
            Assert.IsTrue(p.WaitForExit(60000), exeName & " did not end")
            Assert.AreEqual(0, p.ExitCode, exeName & " failed: " & errorsRead.Result)
            Return output.Replace(vbCr, "").TrimEnd(ControlChars.Lf).Split(ControlChars.Lf)
        End Using
    End Function

End Module

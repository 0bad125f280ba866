Imports System.Data.SQLite
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.VisualStudio.TestTools.UnitTesting

''' <summary>
''' The data-service stand-in, started with mono on a fresh copy of northwind.db; Dispose ends it.
''' </summary>
Class NorthwindService
    Implements IDisposable

    ''' <summary>
    ''' The service process; Dispose kills it, then deletes its database copy.
    ''' </summary>
    Private ReadOnly process As Process
    ''' <summary>
    ''' Filled on the output-reading thread, so both the writer and Requests lock it.
    ''' </summary>
    Private ReadOnly log As New Text.StringBuilder()
    Public ReadOnly Database As String
    Public ReadOnly Port As Integer

    ''' <summary>Starts the stand-in on the given port, or on a free one.</summary>
    Sub New(Optional port As Integer = 0)
        RequireSQLite()
        If port = 0 Then
            ' Binding port 0 makes the OS pick a free port, which is read off and released for the
            ' service to bind.
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            port = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
        End If
        Me.Port = port
        Dim dir = AppDomain.CurrentDomain.BaseDirectory
        Database = CopyOfDatabase()
        ' Arguments: the service program, the database copy and the port, with the paths quoted.
        Dim psi As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2}", Path.Combine(dir, "NorthwindDataService.exe"), Database, port)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = dir}
        ' Set either by a line with "listening" or by the process ending, so a crash ends the wait
        ' early instead of after 20 s.
        Dim listening As New ManualResetEvent(False)
        ' EnableRaisingEvents is needed for Exited to fire.
        process = New Process() With {.StartInfo = psi, .EnableRaisingEvents = True}
        AddHandler process.Exited, Sub(s, e) listening.Set()
        AddHandler process.OutputDataReceived, Sub(s, e)
                                                   ' A Nothing line marks the end of the output stream.
                                                   If e.Data Is Nothing Then Return
                                                   SyncLock log
                                                       log.AppendLine(e.Data)
                                                   End SyncLock
                                                   If e.Data.Contains("listening") Then listening.Set()
                                               End Sub
        process.Start()
        ' Async reading can only begin after Start; without it the handler above never runs.
        process.BeginOutputReadLine()
        ' On a timeout or an early exit, Dispose kills the process and removes the copy before
        ' Assert.Fail throws, since a failed constructor leaves the caller's Using nothing to
        ' dispose.
        If Not listening.WaitOne(20000) OrElse process.HasExited Then
            ' Stderr is not read asynchronously, so once the process has ended it can be read in
            ' full here.
            Dim message = If(process.HasExited, process.StandardError.ReadToEnd(), "no answer")
            Dispose()
            Assert.Fail("the data-service stand-in did not start: " & message)
        End If
    End Sub

    ReadOnly Property Root As Uri
        Get
            Return New Uri("http://localhost:" & Port & "/NorthwindService.svc")
        End Get
    End Property

    ''' <summary>The requests the stand-in has served so far, one a line.</summary>
    ReadOnly Property Requests As String
        Get
            SyncLock log
                Return log.ToString()
            End SyncLock
        End Get
    End Property

    ''' <summary>The first column of the first row a query gives on the stand-in's database.</summary>
    Function Scalar(sql As String, ParamArray values() As Object) As Object
        ' values become @p0, @p1 and so on, in order.
        Return NorthwindDatabase.Scalar(Database, sql, values)
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        If Not process.HasExited Then process.Kill()
        process.WaitForExit(5000)
        process.Dispose()
        ' Pooled SQLite connections from Scalar are closed first so none still holds the file when
        ' it is deleted.
        SQLiteConnection.ClearAllPools()
        File.Delete(Database)
    End Sub

End Class

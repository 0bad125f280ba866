Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions
Imports LinqToDataSets.NorthwindDataSetTableAdapters
Imports Microsoft.VisualStudio.TestTools.UnitTesting

' Order_DetailsTableAdapter against the SQL Server stand-in (stubs/TdsServer), started for each test
' on a free port and a fresh copy of the Northwind database, which the tests read directly with SQLite.
<TestClass>
Public Class OrderDetailsTableAdapterTests

    ''' <summary>
    ''' The TdsServer process for this test; StopServer kills it so it does not outlive the test
    ''' that started it.
    ''' </summary>
    Private server As Process
    ''' <summary>
    ''' Path of this test's own copy of northwind.db, which TdsServer serves; the Scalar helper
    ''' reads and writes the same file through SQLite, so checks see what the adapter saved.
    ''' </summary>
    Private database As String
    ''' <summary>
    ''' The port TdsServer reports, kept as text because it is only spliced into connection strings
    ''' and the example's config.
    ''' </summary>
    Private port As String
    Private connectionString As String
    ''' <summary>
    ''' Set only by the round-trip test, so StopServer deletes the folder only when it exists.
    ''' </summary>
    Private exampleFolder As String

    <TestInitialize>
    Public Sub StartServer()
        ' A skipped test stops here, before any field is set, so StopServer finds database and
        ' server still Nothing.
        RequireSQLite()
        database = CopyOfDatabase()
        ' Port 0 lets TdsServer choose a free port, which it then prints; the database path is
        ' quoted in case it has spaces.
        server = StartMono("TdsServer.exe", "0 """ & database & """")
        Dim line = server.StandardOutput.ReadLine()
        Dim listening = Regex.Match(If(line, ""), "127\.0\.0\.1:(\d+)")
        ' If the process ended, ReadLine gives Nothing, which becomes "" so the match fails and
        ' stderr goes into the failure message.
        If Not listening.Success Then Assert.Fail("stand-in did not start: " & line & server.StandardError.ReadToEnd())
        port = listening.Groups(1).Value
        connectionString = "Data Source=127.0.0.1," & port & ";Initial Catalog=Northwind;User ID=northwind;Password=northwind"
    End Sub

    <TestCleanup>
    Public Sub StopServer()
        ' Pooled SqlClient connections to this server would outlive it; dropping them keeps a
        ' later test from being handed one aimed at a dead port.
        SqlConnection.ClearAllPools()
        If server IsNot Nothing AndAlso Not server.HasExited Then
            server.Kill()
            server.WaitForExit()
        End If
        If database IsNot Nothing Then File.Delete(database)
        If exampleFolder IsNot Nothing Then Directory.Delete(exampleFolder, True)
    End Sub

    <TestMethod>
    Public Sub ExampleRoundTripIsSavedInTheDatabase()
        ' Every count the example prints is checked against this figure: fill gives it, the insert
        ' gives one more, and the delete brings it back.
        Dim countBefore = CLng(Scalar("SELECT COUNT(*) FROM [Order Details]"))
        ' The example raises the quantity of the largest detail with quantity >= 20
        Dim largest = Scalar("SELECT OrderID || ' product ' || ProductID || ': quantity ' || (Quantity + 1) FROM [Order Details] WHERE Quantity >= 20 ORDER BY UnitPrice * Quantity DESC LIMIT 1")
        ' A copy of the example whose config (the library's App.config) names the stand-in's port
        exampleFolder = Path.Combine(Path.GetTempPath(), "example-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(exampleFolder)
        ' Only the program and its dataset library are copied; the config is written below with
        ' the port changed.
        For Each name In {"LinqToDataSetsExample.exe", "LinqToDataSetsNorthwindDataSetTa.dll"}
            File.Copy(Path.Combine(TestDir, name), Path.Combine(exampleFolder, name))
        Next
        Dim config = File.ReadAllText(Path.Combine(TestDir, "LinqToDataSetsExample.exe.config"))
        ' The Replace below must find this address, or the copy would keep the built port and
        ' never reach this test's server.
        StringAssert.Contains(config, "127.0.0.1,14330;")
        File.WriteAllText(Path.Combine(exampleFolder, "LinqToDataSetsExample.exe.config"), config.Replace("127.0.0.1,14330;", "127.0.0.1," & port & ";"))
        ' The path is rooted, so Path.Combine inside StartMono keeps it as is and the copy with
        ' the edited config runs.
        Dim example = StartMono(Path.Combine(exampleFolder, "LinqToDataSetsExample.exe"), "")
        ' All stdout is read before WaitForExit, so a full output pipe cannot stall the example.
        Dim output = example.StandardOutput.ReadToEnd()
        Assert.IsTrue(example.WaitForExit(60000))
        Assert.AreEqual(0, example.ExitCode, output & example.StandardError.ReadToEnd())

        StringAssert.Contains(output, "Filled " & countBefore & " order details")
        StringAssert.Contains(output, "Updated order " & largest.ToString())
        Dim updated = Regex.Match(output, "Updated order (\d+) product (\d+)")
        ' largest was built from Quantity + 1 before the run, so matching the stored row shows the
        ' example raised that quantity by exactly one.
        Assert.AreEqual(largest, Scalar("SELECT OrderID || ' product ' || ProductID || ': quantity ' || Quantity FROM [Order Details] WHERE OrderID = " & updated.Groups(1).Value & " AND ProductID = " & updated.Groups(2).Value))
        ' The insert goes into the same order as the update; its product and the new count are
        ' read back from the output.
        Dim inserted = Regex.Match(output, "Inserted order " & updated.Groups(1).Value & " product (\d+): (\d+) order details")
        Assert.IsTrue(inserted.Success, output)
        Assert.AreEqual(countBefore + 1, CLng(inserted.Groups(2).Value))
        StringAssert.Contains(output, "Deleted order " & updated.Groups(1).Value & " product " & inserted.Groups(1).Value & ": " & countBefore & " order details")
        ' The inserted row is gone from the database as well as from the printed count.
        Assert.AreEqual(0L, Scalar("SELECT COUNT(*) FROM [Order Details] WHERE OrderID = " & updated.Groups(1).Value & " AND ProductID = " & inserted.Groups(1).Value))
        Assert.AreEqual(countBefore, Scalar("SELECT COUNT(*) FROM [Order Details]"))
    End Sub

    <TestMethod>
    Public Sub FillDropsRowsGoneFromTheDatabaseOnlyWhenClearBeforeFill()
        Dim adapter As New StandInAdapter(connectionString)
        Dim details As New NorthwindDataSet.Order_DetailsDataTable()
        Dim count = adapter.Fill(details)
        Assert.AreEqual(Scalar("SELECT COUNT(*) FROM [Order Details]"), CLng(count))
        ' The row is removed behind the adapter's back, so the next fills can show whether the
        ' table notices.
        Scalar("DELETE FROM [Order Details] WHERE OrderID = 10308 AND ProductID = 3")

        adapter.ClearBeforeFill = False
        ' With clearing off, Fill merges rows by primary key into the existing table, so the row
        ' removed from the database stays and the count is unchanged.
        adapter.Fill(details)
        Assert.AreEqual(count, details.Count)
        Assert.IsNotNull(details.FindByOrderIDProductID(10308, 3))

        adapter.ClearBeforeFill = True
        ' With clearing on, the table is emptied first, so it ends with count - 1 rows and no
        ' 10308/3.
        adapter.Fill(details)
        Assert.AreEqual(count - 1, details.Count)
        Assert.IsNull(details.FindByOrderIDProductID(10308, 3))
    End Sub

    <TestMethod>
    Public Sub SavingRowsChangedMeanwhileInTheDatabaseReportsConcurrencyViolations()
        Dim adapter As New StandInAdapter(connectionString)
        ' Both rows are changed in the database after this read, so the original values the table
        ' holds no longer match what is stored.
        Dim details = adapter.GetData()
        Scalar("UPDATE [Order Details] SET Quantity = 40 WHERE OrderID = 10278 AND ProductID = 4")
        Scalar("UPDATE [Order Details] SET Discount = 0.1 WHERE OrderID = 10278 AND ProductID = 12")

        details.FindByOrderIDProductID(10278, 4).Quantity = 30S
        ' The update's row no longer matches its original values, so no row is affected, which
        ' ADO.NET reports as DBConcurrencyException.
        Assert.ThrowsExactly(Of DBConcurrencyException)(Function() adapter.Update(details))
        Assert.AreEqual(40L, CLng(Scalar("SELECT Quantity FROM [Order Details] WHERE OrderID = 10278 AND ProductID = 4")))

        ' Undoing the failed quantity edit leaves the delete as the only pending change in the
        ' next Update.
        details.RejectChanges()
        details.FindByOrderIDProductID(10278, 12).Delete()
        Assert.ThrowsExactly(Of DBConcurrencyException)(Function() adapter.Update(details))
        ' The delete found no matching row either, so the row is still stored.
        Assert.AreEqual(1L, Scalar("SELECT COUNT(*) FROM [Order Details] WHERE OrderID = 10278 AND ProductID = 12"))
    End Sub

    ' The adapter on the stand-in's port (the test host's settings can't be configured under Mono: it has
    ' no entry assembly, whose .config Mono's settings provider reads). Its commands share one connection.
    Private Class StandInAdapter
        Inherits Order_DetailsTableAdapter

        Public Sub New(ByVal connectionString As String)
            ' Fill, GetData and Update all go through this connection, so setting its string on
            ' the first command moves the whole adapter to TdsServer's port.
            CommandCollection(0).Connection.ConnectionString = connectionString
        End Sub
    End Class

    Private Function StartMono(ByVal exe As String, ByVal arguments As String) As Process
        ' A relative exe name resolves under TestDir and a rooted one passes through unchanged;
        ' the caller must read the redirected streams.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(TestDir, exe) & """ " & arguments) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Return Process.Start(start)
    End Function

    Private Function Scalar(ByVal sql As String) As Object
        ' Takes no parameters, so callers splice values straight into the SQL text.
        Return NorthwindDatabase.Scalar(database, sql)
    End Function

End Class

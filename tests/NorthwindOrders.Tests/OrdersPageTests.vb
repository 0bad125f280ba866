Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.VisualStudio.TestTools.UnitTesting

' The Orders page (005) over HTTP: the site is started with the README's command (site.sh) on a free port.
<TestClass>
Public Class OrdersPageTests

    ''' <summary>
    ''' The seeded OrderIDs in ascending order, the order the page lists them in.
    ''' </summary>
    Private Shared ReadOnly AllOrders As Integer() = {10278, 10308, 10355, 10365, 10643, 10692}
    Private Shared site As Process
    Private Shared baseUrl As String

    <ClassInitialize>
    Public Shared Sub StartSite(context As TestContext)
        ' Off x64 the site is never started; NeedsSQLite marks each test inconclusive and StopSite
        ' returns on Nothing.
        If RuntimeInformation.OSArchitecture <> Architecture.X64 Then Return
        Dim root = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test output folder to the folder holding 005_NorthwindOrders, because
        ' site.sh is run by a path relative to it.
        Do Until Directory.Exists(Path.Combine(root.FullName, "005_NorthwindOrders"))
            root = root.Parent
        Loop
        ' A listener on port 0 gets a free port from the OS, then releases it for the site.
        Dim listener = New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        baseUrl = "http://127.0.0.1:" & port & "/"
        Dim start = New ProcessStartInfo("bash", "005_NorthwindOrders/site.sh " & port) With {
            .WorkingDirectory = root.FullName, .UseShellExecute = False}
        site = Process.Start(start)
        ' Polls Default.aspx every 500 ms; a WebException is swallowed only before the deadline
        ' and while the script runs, otherwise it escapes and class setup fails.
        Dim deadline = DateTime.Now.AddSeconds(90)
        Do
            Try
                Using client As New WebClient()
                    client.DownloadString(baseUrl & "Default.aspx")
                End Using
                Exit Do
            Catch ex As WebException When DateTime.Now < deadline AndAlso Not site.HasExited
                Threading.Thread.Sleep(500)
            End Try
        Loop
    End Sub

    <ClassCleanup>
    Public Shared Sub StopSite()
        ' TERM lets site.sh stop its server processes.
        If site Is Nothing OrElse site.HasExited Then Return
        ' The signal is sent with the kill command because Process itself offers no way to send
        ' TERM.
        Process.Start("kill", "-TERM " & site.Id).WaitForExit()
        site.WaitForExit(10000)
    End Sub

    <TestInitialize>
    Public Sub NeedsSQLite()
        ' The same check as StartSite, so no test runs against a site that was never started.
        If RuntimeInformation.OSArchitecture <> Architecture.X64 Then
            Assert.Inconclusive("SQLite's native interop (SQLite.Interop.dll) is served for x86_64 only.")
        End If
    End Sub

    <TestMethod>
    Public Sub FirstGetListsTheSeededOrders()
        CollectionAssert.AreEqual(AllOrders, OrderIds(Fetch()))
    End Sub

    <TestMethod>
    Public Sub FilterListsOnlyOrdersWhoseShipCityStartsWithTheText()
        Dim page = PostBack(Fetch(), "Me")
        ' Only 10308 and 10365 have a ShipCity beginning with "Me".
        CollectionAssert.AreEqual({10308, 10365}, OrderIds(page))
        ' Posting the same text again keeps the filtered list.
        CollectionAssert.AreEqual({10308, 10365}, OrderIds(PostBack(page, "Me")))
        ' Posting from the filtered page with new text replaces the filter, not narrows it.
        CollectionAssert.AreEqual({10643, 10692}, OrderIds(PostBack(page, "Ber")))
    End Sub

    <TestMethod>
    Public Sub EmptyFilterListsAllOrdersAgain()
        Dim filtered = PostBack(Fetch(), "Col")
        CollectionAssert.AreEqual({10355}, OrderIds(filtered))
        ' Empty text removes the filter and lists every order.
        CollectionAssert.AreEqual(AllOrders, OrderIds(PostBack(filtered, "")))
    End Sub

    Private Shared Function Fetch() As String
        Using client As New WebClient()
            Return client.DownloadString(baseUrl & "Default.aspx")
        End Using
    End Function

    ' Submits the page's form with FilterButton, carrying its hidden state fields.
    Private Shared Function PostBack(page As String, filter As String) As String
        Dim form As New NameValueCollection()
        ' Matches hidden inputs rendered as name, id, value, such as the page's state fields;
        ' values are HTML-decoded because posting encodes them again.
        For Each hidden As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]*"" value=""([^""]*)""")
            form(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        form("FilterTextBox") = filter
        ' Sending the button's name with its value tells the page which button posted, so its
        ' click handler runs.
        form("FilterButton") = "Filter"
        Using client As New WebClient()
            ' UploadValues posts the fields form-encoded; the reply bytes are read as UTF-8.
            Return Text.Encoding.UTF8.GetString(client.UploadValues(baseUrl & "Default.aspx", form))
        End Using
    End Function

    ' The OrderID cells (first column) of GridView1's rows.
    Private Shared Function OrderIds(page As String) As Integer()
        ' Singleline lets .*? cross lines, and the lazy match stops at the grid's own closing tag.
        Dim grid = Regex.Match(page, "<table[^>]*id=""GridView1"".*?</table>", RegexOptions.Singleline)
        Assert.IsTrue(grid.Success, "GridView1 missing:" & vbLf & page)
        ' Only rows whose first cell holds digits are counted, so the header row is left out.
        Return (From row As Match In Regex.Matches(grid.Value, "<tr>\s*<td>(\d+)</td>")
                Select CInt(row.Groups(1).Value)).ToArray()
    End Function

End Class

Imports System.Data.Services.Client
Imports System.IO
Imports System.Text.RegularExpressions
Imports Microsoft.VisualStudio.TestTools.UnitTesting

''' <summary>027 against the data-service stand-in, and the 029 proxy calls its job rests on.</summary>
<TestClass>
Public Class NorthwindClientTests

    ''' <summary>
    ''' 027 as a user starts it (its service address is http://localhost:1443/): it adds an order for
    ''' ALFKI, shows the update, deletes the order with the batch save, and no such order is left.
    ''' </summary>
    <TestMethod>
    Public Sub ClientAddsUpdatesAndDeletesAnOrder()
        ' The client's service address is built in, so the service must run on that port and not
        ' on a free one.
        Using service As New NorthwindService(1443)
            Dim orderId As Integer
            Using client = StartClient()
                Dim added = Regex.Match(client.StandardOutput.ReadLine(), "^Added new order: (\d+)$")
                ' On failure, the log of requests the service received is shown too.
                Assert.IsTrue(added.Success, "first line: " & added.Value & vbLf & service.Requests)
                orderId = Integer.Parse(added.Groups(1).Value)
                ' New keys come after the highest seeded OrderID, 10692.
                Assert.IsTrue(orderId > 10692, "the service numbers a new order after the seeded ones")
                Assert.AreEqual(String.Format("Updated order {0}. ShipCity now is Cremona, ShipName now is Second", orderId), client.StandardOutput.ReadLine())
                Assert.AreEqual("Order deleted", client.StandardOutput.ReadLine())
                ' Still running after a second shows the client is waiting for input.
                Assert.IsFalse(client.WaitForExit(1000), "the program should wait for Enter")
                ' An empty line on stdin stands for pressing Enter.
                client.StandardInput.WriteLine()
                Assert.IsTrue(client.WaitForExit(20000), "the program should end after Enter")
                Assert.AreEqual(0, client.ExitCode, client.StandardError.ReadToEnd())
                Assert.AreEqual("", client.StandardOutput.ReadToEnd(), "no error after Enter")
            End Using
            ' The order was stored (numbered by the service), then deleted by the batch save.
            StringAssert.Contains(service.Requests, "POST " & service.Root.ToString() & "/Orders -> 201")
            ' The delete goes out as one $batch request, which the service answers with 202.
            StringAssert.Contains(service.Requests, "$batch -> 202")
            Assert.AreEqual(0L, CLng(service.Scalar("SELECT COUNT(*) FROM Orders WHERE OrderID = @p0", orderId)))
            ' Six is the number of seeded orders, so only the added order was removed.
            Assert.AreEqual(6L, CLng(service.Scalar("SELECT COUNT(*) FROM Orders")), "the seeded orders stay")
        End Using
    End Sub

    ''' <summary>When the service refuses the batch save, 027 says so and the order stays.</summary>
    <TestMethod>
    Public Sub ClientReportsASaveTheServiceRefuses()
        Using service As New NorthwindService(1443)
            ' The trigger aborts any delete on Orders, so the batch save fails in the database.
            service.Scalar("CREATE TRIGGER KeepOrders BEFORE DELETE ON Orders BEGIN SELECT RAISE(ABORT, 'orders are kept'); END")
            Using client = StartClient()
                ' The client prints "Order deleted" before the batch save, so the refusal shows
                ' only on the fourth line.
                Dim lines = Enumerable.Range(0, 4).Select(Function(i) client.StandardOutput.ReadLine()).ToArray()
                Assert.AreEqual("Order deleted", lines(2))
                Assert.IsFalse(String.IsNullOrEmpty(lines(3)), "the failed save should be reported")
                Assert.IsTrue(client.WaitForExit(20000))
            End Using
            ' Six seeded orders plus the added one, which the refused delete left in place.
            Assert.AreEqual(7L, CLng(service.Scalar("SELECT COUNT(*) FROM Orders")))
        End Using
    End Sub

    Private Shared Function StartClient() As Process
        ' Stdin is redirected so the test can press Enter; stdout and stderr so it can read the
        ' client's lines and errors.
        Return Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NorthwindClient.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
    End Function

    <TestMethod>
    Public Sub KeyQueryFindsTheCustomerAndFailsForAMissingKey()
        Using service As New NorthwindService()
            Dim northwind As New NorthwindEntities(service.Root)
            ' A filter on the key alone is sent as a key lookup, Customers('ALFKI') in the request
            ' log.
            Dim cust = northwind.Customers.Where(Function(c) c.CustomerID = "ALFKI").First()
            Assert.AreEqual("Alfreds Futterkiste", cust.CompanyName)
            StringAssert.Contains(service.Requests, "GET " & service.Root.ToString() & "/Customers('ALFKI') -> 200")
            ' A missing key gets a 404 from the service, which the client throws as
            ' DataServiceQueryException from First.
            Dim missing = Assert.ThrowsExactly(Of DataServiceQueryException)(Sub() northwind.Customers.Where(Function(c) c.CustomerID = "XXXXX").First())
            Assert.AreEqual(404, missing.Response.StatusCode)
        End Using
    End Sub

    ''' <summary>AddObject + SetLink + SaveChanges: the service numbers the order and the client reads the number back.</summary>
    <TestMethod>
    Public Sub AddedOrderWithCustomerLinkGetsTheServiceKey()
        Using service As New NorthwindService()
            Dim northwind As New NorthwindEntities(service.Root)
            Dim cust = northwind.Customers.Where(Function(c) c.CustomerID = "ANATR").First()
            Dim order As New Order() With {.OrderDate = New Date(2010, 5, 1), .ShipCity = "Milan", .ShipName = "First"}
            northwind.AddToOrders(order)
            northwind.SetLink(order, "Customer", cust)
            ' The save posts the order with its customer link; the key the service assigns is
            ' written back into order.OrderID.
            northwind.SaveChanges()
            ' The new order has the highest key, so MAX(OrderID) must equal the key the client
            ' read back.
            Assert.AreEqual(CLng(order.OrderID), CLng(service.Scalar("SELECT MAX(OrderID) FROM Orders")))
            Assert.AreEqual("ANATR", CStr(service.Scalar("SELECT CustomerID FROM Orders WHERE OrderID = @p0 AND ShipCity = 'Milan'", order.OrderID)))
            ' Found again by key, the order is the instance the context already tracks.
            Assert.AreSame(order, northwind.Orders.Where(Function(o) o.OrderID = order.OrderID).First())
        End Using
    End Sub

    <TestMethod>
    Public Sub BatchSaveDeletesTheOrder()
        Using service As New NorthwindService()
            Dim northwind As New NorthwindEntities(service.Root)
            Dim order = northwind.Orders.Where(Function(o) o.OrderID = 10692).First()
            northwind.DeleteObject(order)
            ' Batch sends every pending change in one request; the response then holds one answer
            ' per change.
            Dim response = northwind.SaveChanges(SaveChangesOptions.Batch)
            Assert.IsTrue(response.IsBatchResponse)
            ' A single delete gives one operation answer, 204 No Content.
            Assert.AreEqual(204, response.Single().StatusCode)
            Assert.AreEqual(0L, CLng(service.Scalar("SELECT COUNT(*) FROM Orders WHERE OrderID = 10692")))
            ' Exactly one ALFKI order remains in the database after the delete.
            Assert.AreEqual(1L, CLng(service.Scalar("SELECT COUNT(*) FROM Orders WHERE CustomerID = 'ALFKI'")))
        End Using
    End Sub

    ''' <summary>The service operation ViewDetails calls, for an order seeded with two lines.</summary>
    <TestMethod>
    Public Sub GetOrderDetailsGivesTheLinesOfOneOrder()
        Using service As New NorthwindService()
            Dim northwind As New NorthwindEntities(service.Root)
            ' The relative Uri resolves against the context's root, calling the service operation
            ' with its OrderID query parameter.
            Dim details = northwind.Execute(Of Order_Detail)(New Uri("GetOrderDetails?OrderID=10643", UriKind.Relative)).ToList()
            ' AreEquivalent ignores order, since the operation's row order is not fixed.
            CollectionAssert.AreEquivalent({2, 43}, details.Select(Function(d) d.ProductID).ToArray())
            Assert.IsTrue(details.All(Function(d) d.OrderID = 10643))
            Dim line = details.Single(Function(d) d.ProductID = 43)
            ' The literals carry the property types (Decimal, Short, Single) so the Equals
            ' comparisons match; 0.25 is exact as a Single.
            Assert.AreEqual(46D, line.UnitPrice)
            Assert.AreEqual(21S, line.Quantity)
            Assert.AreEqual(0.25F, line.Discount)
        End Using
    End Sub

End Class

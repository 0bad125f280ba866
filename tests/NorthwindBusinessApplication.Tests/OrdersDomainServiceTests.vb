Imports System.IO
Imports Microsoft.VisualStudio.TestTools.UnitTesting
Imports NorthwindOrders

<TestClass()>
Public Class OrdersDomainServiceTests

    ' Each test gets its own copy of the seeded northwind.db, where the site's |DataDirectory| points.
    Private dataDirectory As String

    <TestInitialize()>
    Public Sub UseACopyOfTheDatabase()
        RequireSQLite()
        ' A random folder name gives each test its own database, so the writes of one test cannot
        ' reach another.
        dataDirectory = Path.Combine(Path.GetTempPath(), "northwind-" & Path.GetRandomFileName())
        Directory.CreateDirectory(dataDirectory)
        File.Copy(Path.Combine(TestDir, "northwind.db"), Path.Combine(dataDirectory, "northwind.db"))
        ' The |DataDirectory| in the site's connection string expands to this value, so it must be
        ' set before any service opens the database.
        AppDomain.CurrentDomain.SetData("DataDirectory", dataDirectory)
    End Sub

    <TestCleanup()>
    Public Sub DeleteTheCopy()
        If dataDirectory IsNot Nothing Then Directory.Delete(dataDirectory, True)
    End Sub

    <TestMethod()>
    Public Sub GetOrders_GivesTheSeededOrders()
        Using service As New OrdersDomainService()
            ' Sorting by OrderID keeps the check independent of the order the store returns rows
            ' in.
            CollectionAssert.AreEqual({10278, 10308, 10355, 10365, 10643, 10692},
                                      service.GetOrders().OrderBy(Function(o) o.OrderID).Select(Function(o) o.OrderID).ToArray())
        End Using
    End Sub

    ' As the client's changes reach the service: each request on a new service, with the order as sent.
    <TestMethod()>
    Public Sub InsertUpdateAndDelete_AreStoredBySaveChanges()
        Dim orderID As Integer
        Using service As New OrdersDomainService()
            Dim order As New Order With {.CustomerID = "ALFKI", .ShipCity = "Leipzig"}
            service.InsertOrder(order)
            service.SaveChanges()
            ' The number is read after SaveChanges, once the stored order has its key.
            orderID = order.OrderID
        End Using
        Assert.AreEqual("ALFKI Leipzig", StoredOrder(orderID))

        Using service As New OrdersDomainService()
            ' A new Order with just the key and the changed fields, as a client would send it, not
            ' the instance inserted above.
            service.UpdateOrder(New Order With {.OrderID = orderID, .CustomerID = "ANATR", .ShipCity = "Hamburg"})
            service.SaveChanges()
        End Using
        Assert.AreEqual("ANATR Hamburg", StoredOrder(orderID))

        Using service As New OrdersDomainService()
            ' Only the key is set, which is all the delete needs.
            service.DeleteOrder(New Order With {.OrderID = orderID})
            service.SaveChanges()
        End Using
        Assert.IsNull(StoredOrder(orderID))
    End Sub

    Private Shared Function StoredOrder(orderID As Integer) As String
        ' A fresh service per call, so the answer comes from the database and not from an entity a
        ' context already tracks.
        Using service As New OrdersDomainService()
            ' Gives "CustomerID ShipCity" for the order, or Nothing when no row is left;
            ' AsEnumerable moves the concatenation into memory.
            Return service.GetOrders().Where(Function(o) o.OrderID = orderID).AsEnumerable().
                Select(Function(o) o.CustomerID & " " & o.ShipCity).SingleOrDefault()
        End Using
    End Function

End Class

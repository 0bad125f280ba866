Imports Microsoft.VisualStudio.TestTools.UnitTesting

<TestClass>
Public Class EntityFrameworkJobsTests

    <TestMethod>
    Public Sub Example_ListsCategoriesWithProductsAndTheTenMostExpensive()
        RequireSQLite()
        Dim lines = RunProgram("EntityFrameworkExample.exe")
        ' Categories appear in name order with indented products, also in name order, then a blank
        ' line, then the ten names in the order the query yields them; the joined output is the
        ' failure message.
        CollectionAssert.AreEqual({
            "Beverages", "    Chai", "    Chang", "    Cote de Blaye", "    Ipoh Coffee",
            "Condiments", "    Aniseed Syrup", "    Chef Anton's Cajun Seasoning", "    Grandma's Boysenberry Spread",
            "Confections", "    Pavlova", "    Sir Rodney's Marmalade", "    Teatime Chocolate Biscuits",
            "Dairy Products", "    Queso Cabrales", "    Queso Manchego La Pastora",
            "",
            "Ten most expensive products:",
            "    Cote de Blaye", "    Sir Rodney's Marmalade", "    Ipoh Coffee", "    Queso Manchego La Pastora",
            "    Grandma's Boysenberry Spread", "    Chef Anton's Cajun Seasoning", "    Queso Cabrales",
            "    Chang", "    Chai", "    Pavlova"}, lines, String.Join(vbLf, lines))
    End Sub

    <TestMethod>
    Public Sub Serialization_DataContractKeepsTheCustomerAndXmlLeavesItOut()
        Dim lines = RunProgram("EntityFrameworkSerialization.exe")
        ' Freight is formatted with the current culture, as the program formats it, so the
        ' expected line matches in any culture.
        Dim orderValues = "order 10643, 1997-08-25, Berlin, freight " & 29.46D.ToString()
        ' Only DataContractSerializer brings the customer back; XmlSerializer leaves it out, so
        ' that copy prints (none).
        CollectionAssert.AreEqual({
            "DataContractSerializer: " & orderValues & ", customer ALFKI Alfreds Futterkiste",
            "XmlSerializer: " & orderValues & ", customer (none)"}, lines, String.Join(vbLf, lines))
    End Sub

    <TestMethod>
    Public Sub IntroducingDataBindingModel_LoadsCustomersOrdersAndSavesANewOrder()
        RequireSQLite()
        ' The new order is saved into the file that CopyOfDatabase returns, and Finally deletes
        ' that file.
        Dim databaseFile = CopyOfDatabase()
        Dim connection = EntityConnectionString("NorthwindModel", databaseFile)
        Try
            Dim newOrderID As Integer
            Using northwind As New IntroducingDataBinding.NorthwindEntities(connection)
                ' As the windows query it: customers with their orders included.
                Dim alfki = northwind.Customers.Include("Orders").Single(Function(c) c.CustomerID = "ALFKI")
                ' AreEquivalent ignores order, because the included orders come back in no set
                ' order.
                CollectionAssert.AreEquivalent({10643, 10692}, alfki.Orders.Select(Function(o) o.OrderID).ToArray())
                Dim detail = northwind.Order_Details.Include("Product").Single(Function(d) d.OrderID = 10643 AndAlso d.ProductID = 43)
                Assert.AreEqual("Ipoh Coffee", detail.Product.ProductName)
                Assert.AreEqual(0.25F, detail.Discount)

                Dim newOrder As New IntroducingDataBinding.Order With {.ShipCity = "Berlin"}
                ' Adding the order to a tracked customer's Orders also adds it to the context and
                ' links its customer, so SaveChanges writes exactly one row.
                alfki.Orders.Add(newOrder)
                Assert.AreEqual(1, northwind.SaveChanges())
                newOrderID = newOrder.OrderID
            End Using
            ' The new OrderID is known only after SaveChanges has run, and it must be above the
            ' highest existing ID.
            Assert.IsTrue(newOrderID > 10692, "Orders.OrderID is numbered by the database: " & newOrderID)
            ' A second context reads from the database rather than from the first context's
            ' objects, which shows that the customer link was stored.
            Using northwind As New IntroducingDataBinding.NorthwindEntities(connection)
                Assert.AreEqual("ALFKI", northwind.Orders.Single(Function(o) o.OrderID = newOrderID).CustomerID)
            End Using
        Finally
            IO.File.Delete(databaseFile)
        End Try
    End Sub

End Class

Imports System.Data.Services.Client
Imports System.Data.Services.Common
Imports NorthwindClient.NorthwindServiceReference

Module Module1

    'create a new instance of the NorthwindEntities class for the
    'base address of the Northwind service
    Private northwind As NorthwindEntities = New NorthwindEntities(New Uri("http://localhost:1443/NorthwindService.svc"))

    Sub Main()

        'gets a customer entry from the Customers feed
        Dim cust As Customer = northwind.Customers.Where(Function(c) c.CustomerID = "ALFKI").First()

        Dim newOrder As Order

        'add new order, update order and delete order
        Try

            'create a new order entity and insert it into the Orders collection
            newOrder = AddNewOrder(cust)
            Console.WriteLine("Added new order: {0}", newOrder.OrderID)

            'update the order
            UpdateOrder(newOrder.OrderID)
            ' The query in UpdateOrder resolves to the instance this context already tracks, so
            ' newOrder shows the changed values here.
            Console.WriteLine("Updated order {0}. ShipCity now is {1}, ShipName now is {2}", newOrder.OrderID, newOrder.ShipCity, newOrder.ShipName)

            'delete the new order
            DeleteOrder(newOrder.OrderID)
            Console.WriteLine("Order deleted")

            'save all changes (insert, update, delete)
            SaveAllChanges()

            Console.ReadLine()

            'demonstrates ADO.NET Data Services query interception feature
            northwind = New NorthwindEntities(northwind.BaseUri)
            Dim restrictedOrderQuery = From ord In northwind.Orders _
                                       Where ord.Customer.CustomerID = "ALFKI" _
                                       Select ord

        Catch ex As System.Data.Services.Client.DataServiceQueryException

            'catch exceptions from the Request pipeline
            Console.WriteLine("The server returned the following error:")
            Console.WriteLine(ex.Response.Error.Message)
            Console.ReadLine()

        Catch ex As Exception

            Console.WriteLine(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The pending update and delete travel together in one batch request.
    ''' </summary>
    Private Sub SaveAllChanges()

        'Send changes to the data service, in a batch
        northwind.SaveChanges(SaveChangesOptions.Batch)

    End Sub

    ''' <summary>
    ''' First throws if no order has this ID.
    ''' </summary>
    Private Sub UpdateOrder(ByVal OrderID As Integer)

        'get the order with the given ID from the Orders feed
        Dim order = (From o In northwind.Orders Where o.OrderID = OrderID).First()

        'change the order's shipping details
        order.ShipName = "Second"
        order.ShipCity = "Cremona"
        order.ShipCountry = "Italy"

        'mark the order as changed, so that SaveChanges sends the update
        northwind.UpdateObject(order)

    End Sub

    Private Sub DeleteOrder(ByVal OrderID As Integer)

        'retrieve order from the data service
        Dim order = (From o In northwind.Orders Where o.OrderID = OrderID).First()

        'delete the object
        northwind.DeleteObject(order)

    End Sub

    Private Function AddNewOrder(ByVal relatedCustomer As Customer) As Order

        Dim newOrder As New Order()

        With newOrder
            ' Setting this property alone does not record the link in the context, which is why
            ' SetLink is called below.
            .Customer = relatedCustomer
            .OrderDate = DateTime.Today
            .ShipCountry = "Italy"
            .ShipCity = "Milan"
            .ShipName = "First"
        End With

        'new order is added to the context and inserted into the Orders collection
        northwind.AddToOrders(newOrder)

        'explicitly set relationship between order and related customer
        northwind.SetLink(newOrder, "Customer", relatedCustomer)

        'changes sent immediately
        northwind.SaveChanges()

        ' The immediate save above has the server assign OrderID, which the later lookups by ID
        ' depend on.
        Return newOrder

    End Function

    Private Sub ViewDetails(ByVal OrderID As Integer)

        Console.WriteLine("Showing details for Order ID: " & OrderID.ToString())

        ' The relative URI is resolved against the context's base address.
        Dim orderDetails = northwind.Execute(Of Order_Detail)(New Uri("GetOrderDetails?OrderID=" & OrderID.ToString(), UriKind.Relative))

        For Each detail In orderDetails
            Console.WriteLine("ID: {0}, Unit price: {1}, Quantity: {2}", detail.OrderID, detail.UnitPrice, detail.Quantity)
        Next

        Console.ReadLine()

    End Sub

End Module

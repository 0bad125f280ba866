Imports NorthwindBusinessApplication

' Makes an OrdersDomainService as its host would. Given a customer ID and a ship city, it first
' inserts an order for them and saves it through SaveChanges; then it lists what GetOrders returns.
Module Program
    Sub Main(ByVal args() As String)
        Using service As New OrdersDomainService()
            If args.Length >= 2 Then
                service.InsertOrder(New NorthwindOrders.Order With {.CustomerID = args(0), .ShipCity = args(1)})
                service.SaveChanges()
            End If
            For Each order In service.GetOrders().OrderBy(Function(o) o.OrderID)
                Console.WriteLine("{0} {1} {2}", order.OrderID, order.CustomerID, order.ShipCity)
            Next
        End Using
    End Sub
End Module

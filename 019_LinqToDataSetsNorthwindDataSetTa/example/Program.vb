' Example for the LinqToDataSets library: fills Order Details through Order_DetailsTableAdapter,
' queries them with LINQ to DataSet, changes a row, inserts a row and deletes it again, saving each
' change with the adapter's Update. Start the SQL Server stand-in first (see README).
Module Program

    Sub Main()
        Dim adapter As New Order_DetailsTableAdapter()
        Dim northwind As New NorthwindDataSet()
        Dim details = northwind.Order_Details

        Console.WriteLine("Filled {0} order details", adapter.Fill(details))

        Dim large = From detail In details
                    Where detail.Quantity >= 20
                    Order By detail.UnitPrice * detail.Quantity Descending
                    Select detail
        For Each detail In large
            Console.WriteLine("  order {0} product {1}: {2} x {3:0.00}", detail.OrderID, detail.ProductID, detail.Quantity, detail.UnitPrice)
        Next

        Dim changed = large.First()
        changed.Quantity += 1S
        adapter.Update(northwind)
        Console.WriteLine("Updated order {0} product {1}: quantity {2}", changed.OrderID, changed.ProductID, changed.Quantity)

        ' A product the order doesn't hold yet, at the price it sells for elsewhere
        Dim orderID = changed.OrderID
        Dim product = (From detail In details
                       Where Not details.Any(Function(d) d.OrderID = orderID AndAlso d.ProductID = detail.ProductID)
                       Order By detail.ProductID
                       Select detail).First()
        Dim added = details.AddOrder_DetailsRow(orderID, product.ProductID, product.UnitPrice, 2S, 0)
        adapter.Update(northwind)
        Console.WriteLine("Inserted order {0} product {1}: {2} order details in the database", orderID, product.ProductID, adapter.GetData().Count)

        added.Delete()
        adapter.Update(northwind)
        Console.WriteLine("Deleted order {0} product {1}: {2} order details in the database", orderID, product.ProductID, adapter.GetData().Count)
    End Sub

End Module

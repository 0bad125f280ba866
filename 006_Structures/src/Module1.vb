''' <summary>
''' Creates orders, prints how many the counting constructor built, then shows the first order's ID
''' and date and waits for Enter.
''' </summary>
Module Module1

    Sub Main()

        'Create a couple of instances of Order
        Dim order1 As New Order(1, Date.Now, Date.Now, 1, 1)
        Dim order2 As New Order(2, Date.Now, Date.Now, 1, 1)

        Dim order3 As New Order
        ' A value copy: no constructor runs, so Count still returns 2.
        order3 = order1

        Console.WriteLine(Order.Count())

        ShowOrderInfo(order1)

    End Sub

    Private Sub ShowOrderInfo(ByVal orderInstance As Order)
        Console.WriteLine("Order info:")
        Console.WriteLine("ID: {0}, Date received: {1}", orderInstance.OrderID, orderInstance.OrderDate)
        Console.ReadLine()

    End Sub

End Module

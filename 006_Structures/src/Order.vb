''' <summary>
''' Holds one order's fields as a value type and counts each order built by the five-argument
''' constructor, in a tally shared by all instances that Count returns.
''' </summary>
Public Structure Order
    Property OrderID As Integer
    Property OrderDate As Date

    Property ShippedDate As Date
    Property CustomerID As Integer
    Property EmployeeID As Integer
    Property OrderDescription As String

    Sub New(ByVal Id As Integer, ByVal OrderDate As Date, ByVal ShippedDate As Date, ByVal CustomerId As Integer, ByVal EmployeeId As Integer)
        OrderID = Id
        Me.OrderDate = OrderDate
        Me.ShippedDate = ShippedDate
        Me.CustomerID = CustomerId
        Me.EmployeeID = EmployeeId

        ' Default creation (New Order) and copies never reach here, so they aren't counted.
        orderCount += 1

    End Sub
    Private Shared orderCount As Integer = 0
    Public Shared Function Count() As Integer

        Return orderCount

    End Function

End Structure

''' <summary>
''' CustomerInstance holds a reference and starts as Nothing, while OrderID starts at zero.
''' </summary>
Public Class Order

    ' This property stores an object of another type
    Public Property CustomerInstance As Customer

    ' This property stores an instance of a structure
    Public Property OrderID As Integer


End Class

Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet for the Northwind "Order Details" table that Order_DetailsTableAdapter fills and saves.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class NorthwindDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' This is the only table the set holds. The constructor creates it and Order_Details returns
    ''' this same instance.
    ''' </summary>
    Private tableOrder_Details As Order_DetailsDataTable
    
    Public Sub New()
        MyBase.New
        Me.DataSetName = "NorthwindDataSet"
        Me.tableOrder_Details = New Order_DetailsDataTable()
        ' Registering the table in Tables makes it part of the set, so a call that takes the whole
        ' set, such as Update(northwind) in the example, sees its rows.
        Me.Tables.Add(Me.tableOrder_Details)
    End Sub
    
    Public ReadOnly Property Order_Details() As Order_DetailsDataTable
        Get
            Return Me.tableOrder_Details
        End Get
    End Property
    
    '''<summary>
    '''The "Order Details" table: OrderID and ProductID form its key.
    '''</summary>
    Partial Public Class Order_DetailsDataTable
        Inherits Global.System.Data.TypedTableBase(Of Order_DetailsRow)
        
        Public Sub New()
            MyBase.New
            ' The name keeps its space, like the database table; each typed row property looks its
            ' column up by the name given below.
            Me.TableName = "Order Details"
            Dim orderID As Global.System.Data.DataColumn = Me.Columns.Add("OrderID", GetType(Integer))
            Dim productID As Global.System.Data.DataColumn = Me.Columns.Add("ProductID", GetType(Integer))
            Me.Columns.Add("UnitPrice", GetType(Decimal))
            Me.Columns.Add("Quantity", GetType(Short))
            Me.Columns.Add("Discount", GetType(Single))
            ' Every column refuses DBNull, so a row can be added only once all five values are
            ' set, and the row getters' casts never meet DBNull.
            For Each column As Global.System.Data.DataColumn In Me.Columns
                column.AllowDBNull = false
            Next
            ' The two-column key lets Rows.Find take a pair of values, and adding a second row
            ' with the same OrderID and ProductID throws a ConstraintException.
            Me.PrimaryKey = New Global.System.Data.DataColumn() {orderID, productID}
        End Sub
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As Order_DetailsRow
            Get
                ' The cast holds because NewRowFromBuilder creates every row of this table as an
                ' Order_DetailsRow.
                Return CType(Me.Rows(index),Order_DetailsRow)
            End Get
        End Property
        
        Public Function AddOrder_DetailsRow(ByVal OrderID As Integer, ByVal ProductID As Integer, ByVal UnitPrice As Decimal, ByVal Quantity As Short, ByVal Discount As Single) As Order_DetailsRow
            Dim row As Order_DetailsRow = CType(Me.NewRow,Order_DetailsRow)
            ' Values go in by position, so the array must follow the column order set in the
            ' constructor; for example, the example's call (orderID, productID, price, 2, 0) fills
            ' OrderID, ProductID, UnitPrice, Quantity and Discount in that order.
            row.ItemArray = New Object() {OrderID, ProductID, UnitPrice, Quantity, Discount}
            Me.Rows.Add(row)
            Return row
        End Function
        
        Public Function FindByOrderIDProductID(ByVal OrderID As Integer, ByVal ProductID As Integer) As Order_DetailsRow
            ' The lookup goes through the primary key and returns Nothing when no row holds that
            ' pair.
            Return CType(Me.Rows.Find(New Object() {OrderID, ProductID}),Order_DetailsRow)
        End Function
        
        ''' <summary>
        ''' NewRow calls this override, which is what makes the table's rows typed.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Order_DetailsRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            ' This tells DataTable which row type it builds, and it must match the type that
            ' NewRowFromBuilder returns.
            Return GetType(Order_DetailsRow)
        End Function
    End Class
    
    '''<summary>
    '''One row of "Order Details".
    '''</summary>
    Partial Public Class Order_DetailsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Outside code can't call this constructor, so rows are created through the table's
        ''' NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
        
        Public Property OrderID() As Integer
            Get
                Return CType(Me("OrderID"),Integer)
            End Get
            Set
                ' Changing a key column is checked against the primary key, so a value that
                ' repeats another row's OrderID and ProductID pair throws.
                Me("OrderID") = value
            End Set
        End Property
        
        Public Property ProductID() As Integer
            Get
                Return CType(Me("ProductID"),Integer)
            End Get
            Set
                Me("ProductID") = value
            End Set
        End Property
        
        Public Property UnitPrice() As Decimal
            Get
                Return CType(Me("UnitPrice"),Decimal)
            End Get
            Set
                Me("UnitPrice") = value
            End Set
        End Property
        
        Public Property Quantity() As Short
            Get
                Return CType(Me("Quantity"),Short)
            End Get
            Set
                ' In the example, changed.Quantity += 1S reads, increments and writes back through
                ' this pair, which marks the row Modified so that Update saves it.
                Me("Quantity") = value
            End Set
        End Property
        
        Public Property Discount() As Single
            Get
                Return CType(Me("Discount"),Single)
            End Get
            Set
                Me("Discount") = value
            End Set
        End Property
    End Class
End Class

' Defines a data service client for three related entity sets (customers, orders and order lines),
' built on DataServiceContext. NorthwindEntities hands out one cached root query per set and
' queues new entities for insertion under the matching set name. It also translates between the
' service's "NorthwindModel.X" type names and the client classes through two resolver callbacks
' that share the ROOTNAMESPACE prefix. Customer, Order and Order_Detail are property bags that
' raise PropertyChanged on every assignment and link through navigation properties: a customer
' holds its orders, an order holds its customer and its lines, and a line points back to its
' order.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Data.Services
Imports System.Data.Services.Common
Imports System.Linq
Imports System.Xml.Linq


''' <summary>
''' Each context instance keeps its own cached queries and its own pending additions. Nothing added
''' here reaches the service until the base class saves changes.
''' </summary>
Public Class NorthwindEntities
    Inherits Global.System.Data.Services.Client.DataServiceContext
    
    ''' <summary>
    ''' Root query for the Customers set. It stays Nothing until the Customers property first reads
    ''' it, and the other two query fields follow the same pattern.
    ''' </summary>
    Dim _Customers As Global.System.Data.Services.Client.DataServiceQuery(Of Customer)
    
    Dim _Order_Details As Global.System.Data.Services.Client.DataServiceQuery(Of Order_Detail)
    
    Dim _Orders As Global.System.Data.Services.Client.DataServiceQuery(Of Order)
    
    ''' <summary>
    ''' Holds the client namespace prefix that sits in front of
    ''' "NorthwindServiceReference.NorthwindModel", computed once per type. Example: with namespace
    ''' "MyApp.NorthwindServiceReference.NorthwindModel", LastIndexOf returns 6 and Remove(6) leaves
    ''' "MyApp.". The namespace must contain that text, because a LastIndexOf result of -1 makes
    ''' Remove throw while the shared field initializes.
    ''' </summary>
    Shared ROOTNAMESPACE As String = GetType(NorthwindEntities).Namespace.Remove(GetType(NorthwindEntities).Namespace.LastIndexOf("NorthwindServiceReference.NorthwindModel"))
    
    Public Sub New(ByVal serviceRoot As Global.System.Uri)
        MyBase.New(serviceRoot)
        ' Installs both resolvers before any query or save runs. Entities sent to the service then
        ' carry server type names, and entities read back are materialized as these client
        ' classes.
        Me.ResolveName = AddressOf Me.ResolveNameFromType
        Me.ResolveType = AddressOf Me.ResolveTypeFromName
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.EntityModel.Emitters.EntityContainerEmitter", "1.0.0")>  _
    Protected Function ResolveTypeFromName(ByVal typeName As String) As Global.System.Type
        ' Matches the server prefix without regard to case, then swaps it for the client
        ' namespace. Example: Substring(14) on "NorthwindModel.Order" keeps ".Order", since 14 is
        ' the length of "NorthwindModel", giving
        ' "MyApp.NorthwindServiceReference.NorthwindModel.Order". Passing False makes an unknown
        ' class yield Nothing rather than an exception, and a name without the prefix also yields
        ' Nothing.
        If typeName.StartsWith("NorthwindModel", StringComparison.OrdinalIgnoreCase) Then
            Return Me.GetType().Assembly.GetType(String.Concat((ROOTNAMESPACE + "NorthwindServiceReference.NorthwindModel"), typeName.Substring(14)), false)
        End If
        Return Nothing
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.EntityModel.Emitters.EntityContainerEmitter", "1.0.0")>  _
    Protected Function ResolveNameFromType(ByVal clientType As Global.System.Type) As String
        ' Works as the inverse of ResolveTypeFromName. Only classes whose namespace equals the
        ' full client namespace, ignoring case, get a server name; for example Customer becomes
        ' "NorthwindModel.Customer". Types from any other namespace return Nothing.
        If clientType.Namespace.Equals((ROOTNAMESPACE + "NorthwindServiceReference.NorthwindModel"), StringComparison.OrdinalIgnoreCase) Then
            Return ("NorthwindModel." + clientType.Name)
        End If
        Return Nothing
    End Function
    
    Public ReadOnly Property Customers() As Global.System.Data.Services.Client.DataServiceQuery(Of Customer)
        Get
            ' The query is created on first read and reused afterwards, so every call returns the
            ' same root query object for the "Customers" set, whose name must match the service's
            ' entity set name. Composing LINQ operators on it yields new queries and leaves this
            ' cached one unchanged.
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateQuery(Of Customer)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    
    Public ReadOnly Property Order_Details() As Global.System.Data.Services.Client.DataServiceQuery(Of Order_Detail)
        Get
            ' Same lazy pattern as Customers, bound to the "Order_Details" set.
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = MyBase.CreateQuery(Of Order_Detail)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property
    
    Public ReadOnly Property Orders() As Global.System.Data.Services.Client.DataServiceQuery(Of Order)
        Get
            ' Same lazy pattern, bound to the "Orders" set.
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateQuery(Of Order)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    
    Public Sub AddToCustomers(ByVal customer As Customer)
        ' Registers the entity with this context as added under the "Customers" set; it is sent
        ' only on a later save. The set names in these three methods must match those used by the
        ' query properties and the EntitySet attributes.
        MyBase.AddObject("Customers", customer)
    End Sub
    
    Public Sub AddToOrder_Details(ByVal order_Detail As Order_Detail)
        MyBase.AddObject("Order_Details", order_Detail)
    End Sub
    
    Public Sub AddToOrders(ByVal order As Order)
        MyBase.AddObject("Orders", order)
    End Sub
End Class

''' <summary>
''' The key attribute tells the client that CustomerID identifies a customer. The context relies on
''' it to track each entity and to address it on the service.
''' </summary>
<Global.System.Data.Services.Common.EntitySetAttribute("Customers"),  _
 Global.System.Data.Services.Common.DataServiceKeyAttribute("CustomerID")>  _
Public Class Customer
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    Dim _CustomerID As String
    
    Dim _CompanyName As String
    
    Dim _ContactName As String
    
    Dim _ContactTitle As String
    
    Dim _Address As String
    
    Dim _City As String
    
    Dim _Region As String
    
    Dim _PostalCode As String
    
    Dim _Country As String
    
    Dim _Phone As String
    
    Dim _Fax As String
    
    Dim _Orders As Global.System.Data.Services.Client.DataServiceCollection(Of Order)
    
    Public Sub New()
        ' Starts with an empty collection created with no items and TrackingMode.None, so the
        ' collection reports nothing to a context. Adding an order here does not by itself record
        ' a link for saving.
        Me._Orders = New Global.System.Data.Services.Client.DataServiceCollection(Of Order)(Nothing, Global.System.Data.Services.Client.TrackingMode.None)
    End Sub
    
    ''' <summary>
    ''' Sets only the key and the company name, and every other field stays Nothing. The assignments
    ''' go through the setters, but a new object has no PropertyChanged subscribers yet, so no
    ''' handler runs.
    ''' </summary>
    Public Shared Function CreateCustomer(ByVal customerID As String, ByVal companyName As String) As Customer
        Dim newCustomer As Customer = New Customer()
        newCustomer.CustomerID = customerID
        newCustomer.CompanyName = companyName
        Return newCustomer
    End Function
    
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set
            ' Each setter stores the value and then raises PropertyChanged, even when the new
            ' value equals the old one. The name passed must match the property name exactly for
            ' binding listeners to pick up the change.
            Me._CustomerID = value
            Me.OnPropertyChanged("CustomerID")
        End Set
    End Property
    
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            Me._CompanyName = value
            Me.OnPropertyChanged("CompanyName")
        End Set
    End Property
    
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set
            Me._ContactName = value
            Me.OnPropertyChanged("ContactName")
        End Set
    End Property
    
    Public Property ContactTitle() As String
        Get
            Return Me._ContactTitle
        End Get
        Set
            Me._ContactTitle = value
            Me.OnPropertyChanged("ContactTitle")
        End Set
    End Property
    
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set
            Me._Address = value
            Me.OnPropertyChanged("Address")
        End Set
    End Property
    
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set
            Me._City = value
            Me.OnPropertyChanged("City")
        End Set
    End Property
    
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set
            Me._Region = value
            Me.OnPropertyChanged("Region")
        End Set
    End Property
    
    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set
            Me._PostalCode = value
            Me.OnPropertyChanged("PostalCode")
        End Set
    End Property
    
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set
            Me._Country = value
            Me.OnPropertyChanged("Country")
        End Set
    End Property
    
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set
            Me._Phone = value
            Me.OnPropertyChanged("Phone")
        End Set
    End Property
    
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            Me._Fax = value
            Me.OnPropertyChanged("Fax")
        End Set
    End Property
    
    Public Property Orders() As Global.System.Data.Services.Client.DataServiceCollection(Of Order)
        Get
            Return Me._Orders
        End Get
        Set
            ' Replacing the whole collection raises a change for "Orders". Edits inside the
            ' existing collection do not pass through this setter.
            Me._Orders = value
            Me.OnPropertyChanged("Orders")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
        ' PropertyChangedEvent is the hidden delegate field that Visual Basic generates for the
        ' PropertyChanged event, and it is Nothing while no handler is attached.
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
        End If
    End Sub
End Class

''' <summary>
''' Composite key: the pair OrderID and ProductID together identifies a line, so neither value alone
''' is enough to address it.
''' </summary>
<Global.System.Data.Services.Common.EntitySetAttribute("Order_Details"),  _
 Global.System.Data.Services.Common.DataServiceKeyAttribute(New String() {"OrderID", "ProductID"})>  _
Public Class Order_Detail
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The key fields are value types, so a line built with New rather than CreateOrder_Detail
    ''' starts with OrderID 0 and ProductID 0.
    ''' </summary>
    Dim _OrderID As Integer
    
    Dim _ProductID As Integer
    
    Dim _UnitPrice As Decimal
    
    Dim _Quantity As Short
    
    Dim _Discount As Single
    
    Dim _Order As Order
    
    ''' <summary>
    ''' Fills all five scalar fields, including both key parts, while the Order navigation stays
    ''' Nothing.
    ''' </summary>
    Public Shared Function CreateOrder_Detail(ByVal orderID As Integer, ByVal productID As Integer, ByVal unitPrice As Decimal, ByVal quantity As Short, ByVal discount As Single) As Order_Detail
        Dim newOrder_Detail As Order_Detail = New Order_Detail()
        newOrder_Detail.OrderID = orderID
        newOrder_Detail.ProductID = productID
        newOrder_Detail.UnitPrice = unitPrice
        newOrder_Detail.Quantity = quantity
        newOrder_Detail.Discount = discount
        Return newOrder_Detail
    End Function
    
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            Me._OrderID = value
            Me.OnPropertyChanged("OrderID")
        End Set
    End Property
    
    Public Property ProductID() As Integer
        Get
            Return Me._ProductID
        End Get
        Set
            Me._ProductID = value
            Me.OnPropertyChanged("ProductID")
        End Set
    End Property
    
    Public Property UnitPrice() As Decimal
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me._UnitPrice = value
            Me.OnPropertyChanged("UnitPrice")
        End Set
    End Property
    
    Public Property Quantity() As Short
        Get
            Return Me._Quantity
        End Get
        Set
            Me._Quantity = value
            Me.OnPropertyChanged("Quantity")
        End Set
    End Property
    
    Public Property Discount() As Single
        Get
            Return Me._Discount
        End Get
        Set
            Me._Discount = value
            Me.OnPropertyChanged("Discount")
        End Set
    End Property
    
    Public Property Order() As Order
        Get
            Return Me._Order
        End Get
        Set
            ' Setting Order changes neither OrderID nor the order's Order_Details collection. The
            ' caller must keep both sides consistent.
            Me._Order = value
            Me.OnPropertyChanged("Order")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
        End If
    End Sub
End Class

<Global.System.Data.Services.Common.DataServiceKeyAttribute("OrderID"),  _
 Global.System.Data.Services.Common.EntitySetAttribute("Orders")>  _
Public Class Order
    Implements Global.System.ComponentModel.INotifyPropertyChanged
    
    Dim _OrderID As Integer
    
    Dim _CustomerID As String
    
    ''' <summary>
    ''' These fields start as Nothing, and HasValue tells an unset value apart from zero or a
    ''' default date.
    ''' </summary>
    Dim _EmployeeID As Global.System.Nullable(Of Integer)
    
    Dim _OrderDate As Global.System.Nullable(Of Global.System.DateTime)
    
    Dim _RequiredDate As Global.System.Nullable(Of Global.System.DateTime)
    
    Dim _ShippedDate As Global.System.Nullable(Of Global.System.DateTime)
    
    Dim _ShipVia As Global.System.Nullable(Of Integer)
    
    Dim _Freight As Global.System.Nullable(Of Decimal)
    
    Dim _ShipName As String
    
    Dim _ShipAddress As String
    
    Dim _ShipCity As String
    
    Dim _ShipRegion As String
    
    Dim _ShipPostalCode As String
    
    Dim _ShipCountry As String
    
    Dim _Customer As Customer
    
    Dim _Order_Details As Global.System.Data.Services.Client.DataServiceCollection(Of Order_Detail)
    
    Public Sub New()
        ' Sets up the same empty, untracked collection as Customer's Orders.
        Me._Order_Details = New Global.System.Data.Services.Client.DataServiceCollection(Of Order_Detail)(Nothing, Global.System.Data.Services.Client.TrackingMode.None)
    End Sub
    
    ''' <summary>
    ''' Sets only the key. Nullable fields, strings and the Customer navigation stay Nothing.
    ''' </summary>
    Public Shared Function CreateOrder(ByVal orderID As Integer) As Order
        Dim newOrder As Order = New Order()
        newOrder.OrderID = orderID
        Return newOrder
    End Function
    
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set
            Me._OrderID = value
            Me.OnPropertyChanged("OrderID")
        End Set
    End Property
    
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set
            Me._CustomerID = value
            Me.OnPropertyChanged("CustomerID")
        End Set
    End Property
    
    Public Property EmployeeID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set
            Me._EmployeeID = value
            Me.OnPropertyChanged("EmployeeID")
        End Set
    End Property
    
    Public Property OrderDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._OrderDate
        End Get
        Set
            Me._OrderDate = value
            Me.OnPropertyChanged("OrderDate")
        End Set
    End Property
    
    Public Property RequiredDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._RequiredDate
        End Get
        Set
            Me._RequiredDate = value
            Me.OnPropertyChanged("RequiredDate")
        End Set
    End Property
    
    Public Property ShippedDate() As Global.System.Nullable(Of Global.System.DateTime)
        Get
            Return Me._ShippedDate
        End Get
        Set
            Me._ShippedDate = value
            Me.OnPropertyChanged("ShippedDate")
        End Set
    End Property
    
    Public Property ShipVia() As Global.System.Nullable(Of Integer)
        Get
            Return Me._ShipVia
        End Get
        Set
            Me._ShipVia = value
            Me.OnPropertyChanged("ShipVia")
        End Set
    End Property
    
    Public Property Freight() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._Freight
        End Get
        Set
            Me._Freight = value
            Me.OnPropertyChanged("Freight")
        End Set
    End Property
    
    Public Property ShipName() As String
        Get
            Return Me._ShipName
        End Get
        Set
            Me._ShipName = value
            Me.OnPropertyChanged("ShipName")
        End Set
    End Property
    
    Public Property ShipAddress() As String
        Get
            Return Me._ShipAddress
        End Get
        Set
            Me._ShipAddress = value
            Me.OnPropertyChanged("ShipAddress")
        End Set
    End Property
    
    Public Property ShipCity() As String
        Get
            Return Me._ShipCity
        End Get
        Set
            Me._ShipCity = value
            Me.OnPropertyChanged("ShipCity")
        End Set
    End Property
    
    Public Property ShipRegion() As String
        Get
            Return Me._ShipRegion
        End Get
        Set
            Me._ShipRegion = value
            Me.OnPropertyChanged("ShipRegion")
        End Set
    End Property
    
    Public Property ShipPostalCode() As String
        Get
            Return Me._ShipPostalCode
        End Get
        Set
            Me._ShipPostalCode = value
            Me.OnPropertyChanged("ShipPostalCode")
        End Set
    End Property
    
    Public Property ShipCountry() As String
        Get
            Return Me._ShipCountry
        End Get
        Set
            Me._ShipCountry = value
            Me.OnPropertyChanged("ShipCountry")
        End Set
    End Property
    
    Public Property Customer() As Customer
        Get
            Return Me._Customer
        End Get
        Set
            ' Assigning Customer leaves CustomerID unchanged and does not touch the customer's
            ' Orders collection. The two can disagree until the caller updates both.
            Me._Customer = value
            Me.OnPropertyChanged("Customer")
        End Set
    End Property
    
    Public Property Order_Details() As Global.System.Data.Services.Client.DataServiceCollection(Of Order_Detail)
        Get
            Return Me._Order_Details
        End Get
        Set
            Me._Order_Details = value
            Me.OnPropertyChanged("Order_Details")
        End Set
    End Property
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
        ' Uses the same check as the other entity classes. Because the method is Overridable, a
        ' derived class can react to any property change here.
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
        End If
    End Sub
End Class

Option Strict on
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data.Services.Client
Imports System.Data.Services.Common
Imports System.Linq

Namespace NorthwindServiceReference.NorthwindModel
    
    '''<summary>
    '''There are no comments for NorthwindEntities in the schema.
    '''</summary>
    Public Class NorthwindEntities
        Inherits Global.System.Data.Services.Client.DataServiceContext
        '''<summary>
        '''Initialize a new NorthwindEntities object.
        '''</summary>
        Public Sub New(ByVal serviceRoot As Global.System.Uri)
            MyBase.New(serviceRoot)
            Me.ResolveName = AddressOf Me.ResolveNameFromType
            Me.ResolveType = AddressOf Me.ResolveTypeFromName
        End Sub
		Private Shared ROOTNAMESPACE As String = GetType(NorthwindEntities).Namespace.Remove(GetType(NorthwindEntities).Namespace.LastIndexOf("NorthwindServiceReference.NorthwindModel"))

		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.EntityModel.Emitters.EntityContainerEmitter", "1.0.0")>  _
		Protected Function ResolveTypeFromName(ByVal typeName As String) As Global.System.Type

			If (typeName.StartsWith("NorthwindModel", StringComparison.OrdinalIgnoreCase) = true) Then

				Return Me.GetType().Assembly.GetType(String.Concat((ROOTNAMESPACE + "NorthwindServiceReference.NorthwindModel"), typeName.Substring(14)), false)

			End If
			Return Nothing
		End Function

		<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.EntityModel.Emitters.EntityContainerEmitter", "1.0.0")>  _
		Protected Function ResolveNameFromType(ByVal clientType As Global.System.Type) As String

			If (clientType.Namespace.Equals((ROOTNAMESPACE + "NorthwindServiceReference.NorthwindModel"), StringComparison.OrdinalIgnoreCase) = true) Then

				Return String.Concat("NorthwindModel.", clientType.Name)

			End If
			Return Nothing
		End Function
		
        '''<summary>
        '''There are no comments for Customers in the schema.
        '''</summary>
        Public ReadOnly Property Customers() As Global.System.Data.Services.Client.DataServiceQuery(Of Customer)
            Get
                If (Me._Customers Is Nothing) Then
                    Me._Customers = MyBase.CreateQuery(Of Customer)("Customers")
                End If
                Return Me._Customers
            End Get
        End Property
        Private _Customers As Global.System.Data.Services.Client.DataServiceQuery(Of Customer)
        
        '''<summary>
        '''There are no comments for Order_Details in the schema.
        '''</summary>
        Public ReadOnly Property Order_Details() As Global.System.Data.Services.Client.DataServiceQuery(Of Order_Detail)
            Get
                If (Me._Order_Details Is Nothing) Then
                    Me._Order_Details = MyBase.CreateQuery(Of Order_Detail)("Order_Details")
                End If
                Return Me._Order_Details
            End Get
        End Property
        Private _Order_Details As Global.System.Data.Services.Client.DataServiceQuery(Of Order_Detail)
        
        '''<summary>
        '''There are no comments for Orders in the schema.
        '''</summary>
        Public ReadOnly Property Orders() As Global.System.Data.Services.Client.DataServiceQuery(Of Order)
            Get
                If (Me._Orders Is Nothing) Then
                    Me._Orders = MyBase.CreateQuery(Of Order)("Orders")
                End If
                Return Me._Orders
            End Get
        End Property
        Private _Orders As Global.System.Data.Services.Client.DataServiceQuery(Of Order)
        
        '''<summary>
        '''There are no comments for Customers in the schema.
        '''</summary>
        Public Sub AddToCustomers(ByVal customer As Customer)
            MyBase.AddObject("Customers", customer)
        End Sub
        
        '''<summary>
        '''There are no comments for Order_Details in the schema.
        '''</summary>
        Public Sub AddToOrder_Details(ByVal order_Detail As Order_Detail)
            MyBase.AddObject("Order_Details", order_Detail)
        End Sub
        
        '''<summary>
        '''There are no comments for Orders in the schema.
        '''</summary>
        Public Sub AddToOrders(ByVal order As Order)
            MyBase.AddObject("Orders", order)
        End Sub
    End Class
    
    '''<summary>
    '''There are no comments for NorthwindModel.Customer in the schema.
    '''</summary>
    <Global.System.Data.Services.Common.DataServiceKeyAttribute("CustomerID"),  _
     Global.System.Data.Services.Common.EntitySetAttribute("Customers")>  _
    Public Class Customer
        Implements Global.System.ComponentModel.INotifyPropertyChanged
        
        '''<summary>
        '''Create a new Customer object.
        '''</summary>
        '''<param name="customerID">Initial value of CustomerID.</param>
        '''<param name="companyName">Initial value of CompanyName.</param>
        Public Shared Function CreateCustomer(ByVal customerID As String, ByVal companyName As String) As Customer
            Dim newCustomer As Customer = New Customer()
            newCustomer.CustomerID = customerID
            newCustomer.CompanyName = companyName
            Return newCustomer
        End Function
        
        '''<summary>
        '''There are no comments for Property CustomerID in the schema.
        '''</summary>
        Public Property CustomerID() As String
            Get
                Return Me._CustomerID
            End Get
            Set
                Me._CustomerID = value
                Me.OnPropertyChanged("CustomerID")
            End Set
        End Property
        Private _CustomerID As String
        
        '''<summary>
        '''There are no comments for Property CompanyName in the schema.
        '''</summary>
        Public Property CompanyName() As String
            Get
                Return Me._CompanyName
            End Get
            Set
                Me._CompanyName = value
                Me.OnPropertyChanged("CompanyName")
            End Set
        End Property
        Private _CompanyName As String
        
        '''<summary>
        '''There are no comments for Property ContactName in the schema.
        '''</summary>
        Public Property ContactName() As String
            Get
                Return Me._ContactName
            End Get
            Set
                Me._ContactName = value
                Me.OnPropertyChanged("ContactName")
            End Set
        End Property
        Private _ContactName As String
        
        '''<summary>
        '''There are no comments for Property ContactTitle in the schema.
        '''</summary>
        Public Property ContactTitle() As String
            Get
                Return Me._ContactTitle
            End Get
            Set
                Me._ContactTitle = value
                Me.OnPropertyChanged("ContactTitle")
            End Set
        End Property
        Private _ContactTitle As String
        
        '''<summary>
        '''There are no comments for Property Address in the schema.
        '''</summary>
        Public Property Address() As String
            Get
                Return Me._Address
            End Get
            Set
                Me._Address = value
                Me.OnPropertyChanged("Address")
            End Set
        End Property
        Private _Address As String
        
        '''<summary>
        '''There are no comments for Property City in the schema.
        '''</summary>
        Public Property City() As String
            Get
                Return Me._City
            End Get
            Set
                Me._City = value
                Me.OnPropertyChanged("City")
            End Set
        End Property
        Private _City As String
        
        '''<summary>
        '''There are no comments for Property Region in the schema.
        '''</summary>
        Public Property Region() As String
            Get
                Return Me._Region
            End Get
            Set
                Me._Region = value
                Me.OnPropertyChanged("Region")
            End Set
        End Property
        Private _Region As String
        
        '''<summary>
        '''There are no comments for Property PostalCode in the schema.
        '''</summary>
        Public Property PostalCode() As String
            Get
                Return Me._PostalCode
            End Get
            Set
                Me._PostalCode = value
                Me.OnPropertyChanged("PostalCode")
            End Set
        End Property
        Private _PostalCode As String
        
        '''<summary>
        '''There are no comments for Property Country in the schema.
        '''</summary>
        Public Property Country() As String
            Get
                Return Me._Country
            End Get
            Set
                Me._Country = value
                Me.OnPropertyChanged("Country")
            End Set
        End Property
        Private _Country As String
        
        '''<summary>
        '''There are no comments for Property Phone in the schema.
        '''</summary>
        Public Property Phone() As String
            Get
                Return Me._Phone
            End Get
            Set
                Me._Phone = value
                Me.OnPropertyChanged("Phone")
            End Set
        End Property
        Private _Phone As String
        
        '''<summary>
        '''There are no comments for Property Fax in the schema.
        '''</summary>
        Public Property Fax() As String
            Get
                Return Me._Fax
            End Get
            Set
                Me._Fax = value
                Me.OnPropertyChanged("Fax")
            End Set
        End Property
        Private _Fax As String
        
        '''<summary>
        '''There are no comments for Orders in the schema.
        '''</summary>
        Public Property Orders() As Global.System.Data.Services.Client.DataServiceCollection(Of Order)
            Get
                Return Me._Orders
            End Get
            Set
                Me._Orders = value
                Me.OnPropertyChanged("Orders")
            End Set
        End Property
        Private _Orders As Global.System.Data.Services.Client.DataServiceCollection(Of Order) = New Global.System.Data.Services.Client.DataServiceCollection(Of Order)(Nothing, Global.System.Data.Services.Client.TrackingMode.None)
        
        '''<summary>
        '''This event is raised when the value of the property is changed
        '''</summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<summary>
        '''The value of the property is changed
        '''</summary>
        '''<param name="property">property name</param>
        Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''There are no comments for NorthwindModel.Order_Detail in the schema.
    '''</summary>
    <Global.System.Data.Services.Common.DataServiceKeyAttribute("OrderID", "ProductID"),  _
     Global.System.Data.Services.Common.EntitySetAttribute("Order_Details")>  _
    Public Class Order_Detail
        Implements Global.System.ComponentModel.INotifyPropertyChanged
        
        '''<summary>
        '''Create a new Order_Detail object.
        '''</summary>
        '''<param name="orderID">Initial value of OrderID.</param>
        '''<param name="productID">Initial value of ProductID.</param>
        '''<param name="unitPrice">Initial value of UnitPrice.</param>
        '''<param name="quantity">Initial value of Quantity.</param>
        '''<param name="discount">Initial value of Discount.</param>
        Public Shared Function CreateOrder_Detail(ByVal orderID As Integer, ByVal productID As Integer, ByVal unitPrice As Decimal, ByVal quantity As Short, ByVal discount As Single) As Order_Detail
            Dim newOrderDetail As Order_Detail = New Order_Detail()
            newOrderDetail.OrderID = orderID
            newOrderDetail.ProductID = productID
            newOrderDetail.UnitPrice = unitPrice
            newOrderDetail.Quantity = quantity
            newOrderDetail.Discount = discount
            Return newOrderDetail
        End Function
        
        '''<summary>
        '''There are no comments for Property OrderID in the schema.
        '''</summary>
        Public Property OrderID() As Integer
            Get
                Return Me._OrderID
            End Get
            Set
                Me._OrderID = value
                Me.OnPropertyChanged("OrderID")
            End Set
        End Property
        Private _OrderID As Integer
        
        '''<summary>
        '''There are no comments for Property ProductID in the schema.
        '''</summary>
        Public Property ProductID() As Integer
            Get
                Return Me._ProductID
            End Get
            Set
                Me._ProductID = value
                Me.OnPropertyChanged("ProductID")
            End Set
        End Property
        Private _ProductID As Integer
        
        '''<summary>
        '''There are no comments for Property UnitPrice in the schema.
        '''</summary>
        Public Property UnitPrice() As Decimal
            Get
                Return Me._UnitPrice
            End Get
            Set
                Me._UnitPrice = value
                Me.OnPropertyChanged("UnitPrice")
            End Set
        End Property
        Private _UnitPrice As Decimal
        
        '''<summary>
        '''There are no comments for Property Quantity in the schema.
        '''</summary>
        Public Property Quantity() As Short
            Get
                Return Me._Quantity
            End Get
            Set
                Me._Quantity = value
                Me.OnPropertyChanged("Quantity")
            End Set
        End Property
        Private _Quantity As Short
        
        '''<summary>
        '''There are no comments for Property Discount in the schema.
        '''</summary>
        Public Property Discount() As Single
            Get
                Return Me._Discount
            End Get
            Set
                Me._Discount = value
                Me.OnPropertyChanged("Discount")
            End Set
        End Property
        Private _Discount As Single
        
        '''<summary>
        '''There are no comments for Order in the schema.
        '''</summary>
        Public Property Order() As Order
            Get
                Return Me._Order
            End Get
            Set
                Me._Order = value
                Me.OnPropertyChanged("Order")
            End Set
        End Property
        Private _Order As Order
        
        '''<summary>
        '''This event is raised when the value of the property is changed
        '''</summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<summary>
        '''The value of the property is changed
        '''</summary>
        '''<param name="property">property name</param>
        Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''There are no comments for NorthwindModel.Order in the schema.
    '''</summary>
    <Global.System.Data.Services.Common.EntitySetAttribute("Orders"),  _
     Global.System.Data.Services.Common.DataServiceKeyAttribute("OrderID")>  _
    Public Class Order
        Implements Global.System.ComponentModel.INotifyPropertyChanged
        
        '''<summary>
        '''Create a new Order object.
        '''</summary>
        '''<param name="orderID">Initial value of OrderID.</param>
        Public Shared Function CreateOrder(ByVal orderID As Integer) As Order
            Dim newOrder As Order = New Order()
            newOrder.OrderID = orderID
            Return newOrder
        End Function
        
        '''<summary>
        '''There are no comments for Property OrderID in the schema.
        '''</summary>
        Public Property OrderID() As Integer
            Get
                Return Me._OrderID
            End Get
            Set
                Me._OrderID = value
                Me.OnPropertyChanged("OrderID")
            End Set
        End Property
        Private _OrderID As Integer
        
        '''<summary>
        '''There are no comments for Property CustomerID in the schema.
        '''</summary>
        Public Property CustomerID() As String
            Get
                Return Me._CustomerID
            End Get
            Set
                Me._CustomerID = value
                Me.OnPropertyChanged("CustomerID")
            End Set
        End Property
        Private _CustomerID As String
        
        '''<summary>
        '''There are no comments for Property EmployeeID in the schema.
        '''</summary>
        Public Property EmployeeID() As Global.System.Nullable(Of Integer)
            Get
                Return Me._EmployeeID
            End Get
            Set
                Me._EmployeeID = value
                Me.OnPropertyChanged("EmployeeID")
            End Set
        End Property
        Private _EmployeeID As Global.System.Nullable(Of Integer)
        
        '''<summary>
        '''There are no comments for Property OrderDate in the schema.
        '''</summary>
        Public Property OrderDate() As Global.System.Nullable(Of Date)
            Get
                Return Me._OrderDate
            End Get
            Set
                Me._OrderDate = value
                Me.OnPropertyChanged("OrderDate")
            End Set
        End Property
        Private _OrderDate As Global.System.Nullable(Of Date)
        
        '''<summary>
        '''There are no comments for Property RequiredDate in the schema.
        '''</summary>
        Public Property RequiredDate() As Global.System.Nullable(Of Date)
            Get
                Return Me._RequiredDate
            End Get
            Set
                Me._RequiredDate = value
                Me.OnPropertyChanged("RequiredDate")
            End Set
        End Property
        Private _RequiredDate As Global.System.Nullable(Of Date)
        
        '''<summary>
        '''There are no comments for Property ShippedDate in the schema.
        '''</summary>
        Public Property ShippedDate() As Global.System.Nullable(Of Date)
            Get
                Return Me._ShippedDate
            End Get
            Set
                Me._ShippedDate = value
                Me.OnPropertyChanged("ShippedDate")
            End Set
        End Property
        Private _ShippedDate As Global.System.Nullable(Of Date)
        
        '''<summary>
        '''There are no comments for Property ShipVia in the schema.
        '''</summary>
        Public Property ShipVia() As Global.System.Nullable(Of Integer)
            Get
                Return Me._ShipVia
            End Get
            Set
                Me._ShipVia = value
                Me.OnPropertyChanged("ShipVia")
            End Set
        End Property
        Private _ShipVia As Global.System.Nullable(Of Integer)
        
        '''<summary>
        '''There are no comments for Property Freight in the schema.
        '''</summary>
        Public Property Freight() As Global.System.Nullable(Of Decimal)
            Get
                Return Me._Freight
            End Get
            Set
                Me._Freight = value
                Me.OnPropertyChanged("Freight")
            End Set
        End Property
        Private _Freight As Global.System.Nullable(Of Decimal)
        
        '''<summary>
        '''There are no comments for Property ShipName in the schema.
        '''</summary>
        Public Property ShipName() As String
            Get
                Return Me._ShipName
            End Get
            Set
                Me._ShipName = value
                Me.OnPropertyChanged("ShipName")
            End Set
        End Property
        Private _ShipName As String
        
        '''<summary>
        '''There are no comments for Property ShipAddress in the schema.
        '''</summary>
        Public Property ShipAddress() As String
            Get
                Return Me._ShipAddress
            End Get
            Set
                Me._ShipAddress = value
                Me.OnPropertyChanged("ShipAddress")
            End Set
        End Property
        Private _ShipAddress As String
        
        '''<summary>
        '''There are no comments for Property ShipCity in the schema.
        '''</summary>
        Public Property ShipCity() As String
            Get
                Return Me._ShipCity
            End Get
            Set
                Me._ShipCity = value
                Me.OnPropertyChanged("ShipCity")
            End Set
        End Property
        Private _ShipCity As String
        
        '''<summary>
        '''There are no comments for Property ShipRegion in the schema.
        '''</summary>
        Public Property ShipRegion() As String
            Get
                Return Me._ShipRegion
            End Get
            Set
                Me._ShipRegion = value
                Me.OnPropertyChanged("ShipRegion")
            End Set
        End Property
        Private _ShipRegion As String
        
        '''<summary>
        '''There are no comments for Property ShipPostalCode in the schema.
        '''</summary>
        Public Property ShipPostalCode() As String
            Get
                Return Me._ShipPostalCode
            End Get
            Set
                Me._ShipPostalCode = value
                Me.OnPropertyChanged("ShipPostalCode")
            End Set
        End Property
        Private _ShipPostalCode As String
        
        '''<summary>
        '''There are no comments for Property ShipCountry in the schema.
        '''</summary>
        Public Property ShipCountry() As String
            Get
                Return Me._ShipCountry
            End Get
            Set
                Me._ShipCountry = value
                Me.OnPropertyChanged("ShipCountry")
            End Set
        End Property
        Private _ShipCountry As String
        
        '''<summary>
        '''There are no comments for Customer in the schema.
        '''</summary>
        Public Property Customer() As Customer
            Get
                Return Me._Customer
            End Get
            Set
                Me._Customer = value
                Me.OnPropertyChanged("Customer")
            End Set
        End Property
        Private _Customer As Customer
        
        '''<summary>
        '''There are no comments for Order_Details in the schema.
        '''</summary>
        Public Property Order_Details() As Global.System.Data.Services.Client.DataServiceCollection(Of Order_Detail)
            Get
                Return Me._Order_Details
            End Get
            Set
                Me._Order_Details = value
                Me.OnPropertyChanged("Order_Details")
            End Set
        End Property
        Private _Order_Details As Global.System.Data.Services.Client.DataServiceCollection(Of Order_Detail) = New Global.System.Data.Services.Client.DataServiceCollection(Of Order_Detail)(Nothing, Global.System.Data.Services.Client.TrackingMode.None)
        
        '''<summary>
        '''This event is raised when the value of the property is changed
        '''</summary>
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        '''<summary>
        '''The value of the property is changed
        '''</summary>
        '''<param name="property">property name</param>
        Protected Overridable Sub OnPropertyChanged(ByVal [property] As String)
            If (Not (Me.PropertyChangedEvent) Is Nothing) Then
                RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs([property]))
            End If
        End Sub
    End Class
    
End Namespace

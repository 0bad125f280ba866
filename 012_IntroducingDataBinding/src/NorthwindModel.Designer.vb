Option Strict On
Option Explicit On

Imports System
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization


<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Category")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Category
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Category object.
    '''</summary>
    '''<param name="categoryID">Initial value of the CategoryID property.</param>
    '''<param name="categoryName">Initial value of the CategoryName property.</param>
    Public Shared Function CreateCategory(categoryID As Integer, categoryName As String) As Category
        Dim category As Category = New Category()
        category.CategoryID = categoryID
        category.CategoryName = categoryName
        Return category
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property CategoryID As Integer
        Get
            Return _CategoryID
        End Get
        Set
            If (_CategoryID <> value) Then
                ReportPropertyChanging("CategoryID")
                _CategoryID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    Private _CategoryID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property CategoryName As String
        Get
            Return _CategoryName
        End Get
        Set
            ReportPropertyChanging("CategoryName")
            _CategoryName = StructuralObject.SetValidValue(value, false)
            ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Description As String
        Get
            Return _Description
        End Get
        Set
            ReportPropertyChanging("Description")
            _Description = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Picture As Global.System.Byte()
        Get
            Return StructuralObject.GetValidValue(_Picture)
        End Get
        Set
            ReportPropertyChanging("Picture")
            _Picture = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Products")> _
    Public Property Products As EntityCollection(Of Product)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Product)("NorthwindModel.FK_Products_Categories", "Products")
        End Get
        Set
            If ((value)  _
                        IsNot (Nothing)) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Product)("NorthwindModel.FK_Products_Categories", "Products", value)
            End If
        End Set
    End Property

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Customer")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Customer
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Customer object.
    '''</summary>
    '''<param name="customerID">Initial value of the CustomerID property.</param>
    '''<param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateCustomer(customerID As String, companyName As String) As Customer
        Dim customer As Customer = New Customer()
        customer.CustomerID = customerID
        customer.CompanyName = companyName
        Return customer
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property CustomerID As String
        Get
            Return _CustomerID
        End Get
        Set
            If (_CustomerID <> value) Then
                ReportPropertyChanging("CustomerID")
                _CustomerID = StructuralObject.SetValidValue(value, false)
                ReportPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    Private _CustomerID As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property CompanyName As String
        Get
            Return _CompanyName
        End Get
        Set
            ReportPropertyChanging("CompanyName")
            _CompanyName = StructuralObject.SetValidValue(value, false)
            ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ContactName As String
        Get
            Return _ContactName
        End Get
        Set
            ReportPropertyChanging("ContactName")
            _ContactName = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ContactTitle As String
        Get
            Return _ContactTitle
        End Get
        Set
            ReportPropertyChanging("ContactTitle")
            _ContactTitle = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ContactTitle")
        End Set
    End Property
    Private _ContactTitle As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Address As String
        Get
            Return _Address
        End Get
        Set
            ReportPropertyChanging("Address")
            _Address = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property City As String
        Get
            Return _City
        End Get
        Set
            ReportPropertyChanging("City")
            _City = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Region As String
        Get
            Return _Region
        End Get
        Set
            ReportPropertyChanging("Region")
            _Region = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property PostalCode As String
        Get
            Return _PostalCode
        End Get
        Set
            ReportPropertyChanging("PostalCode")
            _PostalCode = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Country As String
        Get
            Return _Country
        End Get
        Set
            ReportPropertyChanging("Country")
            _Country = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Phone As String
        Get
            Return _Phone
        End Get
        Set
            ReportPropertyChanging("Phone")
            _Phone = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Fax As String
        Get
            Return _Fax
        End Get
        Set
            ReportPropertyChanging("Fax")
            _Fax = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Orders")> _
    Public Property Orders As EntityCollection(Of Order)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order)("NorthwindModel.FK_Orders_Customers", "Orders")
        End Get
        Set
            If ((value)  _
                        IsNot (Nothing)) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order)("NorthwindModel.FK_Orders_Customers", "Orders", value)
            End If
        End Set
    End Property

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Order
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Order object.
    '''</summary>
    '''<param name="orderID">Initial value of the OrderID property.</param>
    Public Shared Function CreateOrder(orderID As Integer) As Order
        Dim order As Order = New Order()
        order.OrderID = orderID
        Return order
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property OrderID As Integer
        Get
            Return _OrderID
        End Get
        Set
            If (_OrderID <> value) Then
                ReportPropertyChanging("OrderID")
                _OrderID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property CustomerID As String
        Get
            Return _CustomerID
        End Get
        Set
            ReportPropertyChanging("CustomerID")
            _CustomerID = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property EmployeeID As Global.System.Nullable(Of Integer)
        Get
            Return _EmployeeID
        End Get
        Set
            ReportPropertyChanging("EmployeeID")
            _EmployeeID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    Private _EmployeeID As Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property OrderDate As Global.System.Nullable(Of Date)
        Get
            Return _OrderDate
        End Get
        Set
            ReportPropertyChanging("OrderDate")
            _OrderDate = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("OrderDate")
        End Set
    End Property
    Private _OrderDate As Nullable(Of Date)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property RequiredDate As Global.System.Nullable(Of Date)
        Get
            Return _RequiredDate
        End Get
        Set
            ReportPropertyChanging("RequiredDate")
            _RequiredDate = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    Private _RequiredDate As Nullable(Of Date)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShippedDate As Global.System.Nullable(Of Date)
        Get
            Return _ShippedDate
        End Get
        Set
            ReportPropertyChanging("ShippedDate")
            _ShippedDate = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    Private _ShippedDate As Nullable(Of Date)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipVia As Global.System.Nullable(Of Integer)
        Get
            Return _ShipVia
        End Get
        Set
            ReportPropertyChanging("ShipVia")
            _ShipVia = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("ShipVia")
        End Set
    End Property
    Private _ShipVia As Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property Freight As Global.System.Nullable(Of Decimal)
        Get
            Return _Freight
        End Get
        Set
            ReportPropertyChanging("Freight")
            _Freight = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Nullable(Of Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipName As String
        Get
            Return _ShipName
        End Get
        Set
            ReportPropertyChanging("ShipName")
            _ShipName = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ShipName")
        End Set
    End Property
    Private _ShipName As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipAddress As String
        Get
            Return _ShipAddress
        End Get
        Set
            ReportPropertyChanging("ShipAddress")
            _ShipAddress = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    Private _ShipAddress As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipCity As String
        Get
            Return _ShipCity
        End Get
        Set
            ReportPropertyChanging("ShipCity")
            _ShipCity = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ShipCity")
        End Set
    End Property
    Private _ShipCity As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipRegion As String
        Get
            Return _ShipRegion
        End Get
        Set
            ReportPropertyChanging("ShipRegion")
            _ShipRegion = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    Private _ShipRegion As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipPostalCode As String
        Get
            Return _ShipPostalCode
        End Get
        Set
            ReportPropertyChanging("ShipPostalCode")
            _ShipPostalCode = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    Private _ShipPostalCode As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()> _
    Public Property ShipCountry As String
        Get
            Return _ShipCountry
        End Get
        Set
            ReportPropertyChanging("ShipCountry")
            _ShipCountry = StructuralObject.SetValidValue(value, true)
            ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    Private _ShipCountry As String

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Customers")> _
    Public Property Customer As Customer
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()> _
    Public Property CustomerReference As EntityReference(Of Customer)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers")
        End Get
        Set
            If ((value)  _
                        IsNot (Nothing)) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Order_Details")> _
    Public Property Order_Details As EntityCollection(Of Order_Detail)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Orders", "Order_Details")
        End Get
        Set
            If ((value)  _
                        IsNot (Nothing)) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Orders", "Order_Details", value)
            End If
        End Set
    End Property

    #End Region

End Class

<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order_Detail")>  _
<Serializable(),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class Order_Detail
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new Order_Detail object.
    '''</summary>
    '''<param name="orderID">Initial value of the OrderID property.</param>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="unitPrice">Initial value of the UnitPrice property.</param>
    '''<param name="quantity">Initial value of the Quantity property.</param>
    '''<param name="discount">Initial value of the Discount property.</param>
    Public Shared Function CreateOrder_Detail(orderID As Integer, productID As Integer, unitPrice As Decimal, quantity As Short, discount As Single) As Order_Detail
        Dim order_Detail As Order_Detail = New Order_Detail()
        order_Detail.OrderID = orderID
        order_Detail.ProductID = productID
        order_Detail.UnitPrice = unitPrice
        order_Detail.Quantity = quantity
        order_Detail.Discount = discount
        Return order_Detail
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property OrderID As Integer
        Get
            Return _OrderID
        End Get
        Set
            If (_OrderID <> value) Then
                ReportPropertyChanging("OrderID")
                _OrderID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property ProductID As Integer
        Get
            Return _ProductID
        End Get
        Set
            If (_ProductID <> value) Then
                ReportPropertyChanging("ProductID")
                _ProductID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Integer
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property UnitPrice As Decimal
        Get
            Return _UnitPrice
        End Get
        Set
            ReportPropertyChanging("UnitPrice")
            _UnitPrice = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property Quantity As Short
        Get
            Return _Quantity
        End Get
        Set
            ReportPropertyChanging("Quantity")
            _Quantity = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Quantity")
        End Set
    End Property
    Private _Quantity As Short
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()> _
    Public Property Discount As Single
        Get
            Return _Discount
        End Get
        Set
            ReportPropertyChanging("Discount")
            _Discount = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Discount")
        End Set
    End Property
    Private _Discount As Single

    #End Region

    #Region "Navigation Properties"
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Orders")> _
    Public Property Order As Order
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()> _
    Public Property OrderReference As EntityReference(Of Order)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders")
        End Get
        Set
            If ((value)  _
                        IsNot (Nothing)) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Order)("NorthwindModel.FK_Order_Details_Orders", "Orders", value)
            End If
        End Set
    End Property
    
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Products", "Products")> _
    Public Property Product As Product
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()> _
    Public Property ProductReference As EntityReference(Of Product)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products")
        End Get
        Set
            If ((value)  _
                        IsNot (Nothing)) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Product)("NorthwindModel.FK_Order_Details_Products", "Products", value)
            End If
        End Set
    End Property

    #End Region

End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
Public Class NorthwindEntities
    Inherits ObjectContext
    
    '''<summary>
    '''Initializes a new NorthwindEntities object using the connection string found in the 'NorthwindEntities' section of the application configuration file.
    '''</summary>
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub
    
    '''<summary>
    '''Initialize a new NorthwindEntities object.
    '''</summary>
    Public Sub New(connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub
    
    '''<summary>
    '''Initialize a new NorthwindEntities object.
    '''</summary>
    Public Sub New(connection As EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = true
    End Sub
    
    Private _Categories As ObjectSet(Of Category)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    Public ReadOnly Property Categories As ObjectSet(Of Category)
        Get
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Category)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    
    '''<summary>
    '''Deprecated Method for adding a new object to the Categories EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToCategories(category As Category)
        MyBase.AddObject("Categories", category)
    End Sub
    
    Private _Customers As ObjectSet(Of Customer)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    Public ReadOnly Property Customers As ObjectSet(Of Customer)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = MyBase.CreateObjectSet(Of Customer)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    
    '''<summary>
    '''Deprecated Method for adding a new object to the Customers EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToCustomers(customer As Customer)
        MyBase.AddObject("Customers", customer)
    End Sub
    
    Private _Order_Details As ObjectSet(Of Order_Detail)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    Public ReadOnly Property Order_Details As ObjectSet(Of Order_Detail)
        Get
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = MyBase.CreateObjectSet(Of Order_Detail)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property
    
    '''<summary>
    '''Deprecated Method for adding a new object to the Order_Details EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToOrder_Details(order_Detail As Order_Detail)
        MyBase.AddObject("Order_Details", order_Detail)
    End Sub
    
    Private _Orders As ObjectSet(Of Order)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    Public ReadOnly Property Orders As ObjectSet(Of Order)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Order)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    
    '''<summary>
    '''Deprecated Method for adding a new object to the Orders EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToOrders(order As Order)
        MyBase.AddObject("Orders", order)
    End Sub
    
    Private _Products As ObjectSet(Of Product)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    Public ReadOnly Property Products As ObjectSet(Of Product)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Product)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    
    '''<summary>
    '''Deprecated Method for adding a new object to the Products EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToProducts(product As Product)
        MyBase.AddObject("Products", product)
    End Sub
End Class

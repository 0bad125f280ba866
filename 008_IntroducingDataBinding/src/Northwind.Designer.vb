Option Strict Off
Option Explicit On

Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

''' <summary>
''' There are no comments for NorthwindEntities in the schema.
''' </summary>
Public Class NorthwindEntities
    Inherits ObjectContext

#Region " Constructors "

    ''' <summary>
    ''' Initializes a new NorthwindEntities object using the connection string found in the 'NorthwindEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' Initialize a new NorthwindEntities object.
    ''' </summary>
    Public Sub New(connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' Initialize a new NorthwindEntities object.
    ''' </summary>
    Public Sub New(connection As EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub
#End Region

#Region " ObjectSet Properties "
    ''' <summary>
    ''' There are no comments for Categories in the schema.
    ''' </summary>
    Public ReadOnly Property Categories() As ObjectSet(Of Category)
        Get
            If (Me._Categories Is Nothing) Then
                Me._Categories = Me.CreateObjectSet(Of Category)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    Private _Categories As ObjectSet(Of Category)

    ''' <summary>
    ''' There are no comments for Customers in the schema.
    ''' </summary>
    Public ReadOnly Property Customers() As ObjectSet(Of Customer)
        Get
            If (Me._Customers Is Nothing) Then
                Me._Customers = Me.CreateObjectSet(Of Customer)("Customers")
            End If
            Return Me._Customers
        End Get
    End Property
    Private _Customers As ObjectSet(Of Customer)

    ''' <summary>
    ''' There are no comments for Order_Details in the schema.
    ''' </summary>
    Public ReadOnly Property Order_Details() As ObjectSet(Of Order_Detail)
        Get
            If (Me._Order_Details Is Nothing) Then
                Me._Order_Details = Me.CreateObjectSet(Of Order_Detail)("Order_Details")
            End If
            Return Me._Order_Details
        End Get
    End Property
    Private _Order_Details As ObjectSet(Of Order_Detail)

    ''' <summary>
    ''' There are no comments for Orders in the schema.
    ''' </summary>
    Public ReadOnly Property Orders() As ObjectSet(Of Order)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = Me.CreateObjectSet(Of Order)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    Private _Orders As ObjectSet(Of Order)

    ''' <summary>
    ''' There are no comments for Products in the schema.
    ''' </summary>
    Public ReadOnly Property Products() As ObjectSet(Of Product)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = Me.CreateObjectSet(Of Product)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    Private _Products As ObjectSet(Of Product)
#End Region

#Region " AddTo Methods "
    ''' <summary>
    ''' Deprecated Method for adding a new object to the Categories EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToCategories(category As Category)
        MyBase.AddObject("Categories", category)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Customers EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToCustomers(customer As Customer)
        MyBase.AddObject("Customers", customer)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Order_Details EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToOrder_Details(order_Detail As Order_Detail)
        MyBase.AddObject("Order_Details", order_Detail)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Orders EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToOrders(order As Order)
        MyBase.AddObject("Orders", order)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Products EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToProducts(product As Product)
        MyBase.AddObject("Products", product)
    End Sub
#End Region

End Class

''' <summary>
''' There are no comments for Category in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Category"), Serializable(), DataContract(IsReference:=True)> _
Public Class Category
    Inherits EntityObject

#Region "Factory Method"

    ''' <summary>
    ''' Create a new Category object.
    ''' </summary>
    ''' <param name="categoryID">Initial value of the CategoryID property.</param>
    ''' <param name="categoryName">Initial value of the CategoryName property.</param>
    Public Shared Function CreateCategory(categoryID As Integer, categoryName As String) As Category
        Dim newCategory As New Category()
        newCategory.CategoryID = categoryID
        newCategory.CategoryName = categoryName
        Return newCategory
    End Function

#End Region

#Region "Primitive Properties"

    ''' <summary>
    ''' There are no comments for CategoryID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property CategoryID() As Integer
        Get
            Return Me._CategoryID
        End Get
        Set(value As Integer)
            If (Me._CategoryID <> value) Then
                Me.ReportPropertyChanging("CategoryID")
                Me._CategoryID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    Private _CategoryID As Integer

    ''' <summary>
    ''' There are no comments for CategoryName in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("CategoryName")
            Me._CategoryName = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String

    ''' <summary>
    ''' There are no comments for Description in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String

    ''' <summary>
    ''' There are no comments for Picture in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Picture() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set(value As Byte())
            Me.ReportPropertyChanging("Picture")
            Me._Picture = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()
#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' There are no comments for Products in the schema.
    ''' </summary>
    <XmlIgnore(), SoapIgnore(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Products"), DataMemberAttribute()> _
    Public Property Products As EntityCollection(Of Product)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Product)("NorthwindModel.FK_Products_Categories", "Products")
        End Get
        Set(value As EntityCollection(Of Product))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Product)("NorthwindModel.FK_Products_Categories", "Products", value)
            End If
        End Set
    End Property

#End Region

End Class


''' <summary>
''' There are no comments for Customer in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Customer"), Serializable(), DataContract(IsReference:=True)> _
Public Class Customer
    Inherits EntityObject

#Region "Factory Method"

    ''' <summary>
    ''' Create a new Customer object.
    ''' </summary>
    ''' <param name="customerID">Initial value of the CustomerID property.</param>
    ''' <param name="companyName">Initial value of the CompanyName property.</param>
    Public Shared Function CreateCustomer(customerID As String, companyName As String) As Customer
        Dim newCustomer As New Customer()
        newCustomer.CustomerID = customerID
        newCustomer.CompanyName = companyName
        Return newCustomer
    End Function

#End Region

#Region "Primitive Properties"

    ''' <summary>
    ''' There are no comments for CustomerID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set(value As String)
            If (Me._CustomerID <> value) Then
                Me.ReportPropertyChanging("CustomerID")
                Me._CustomerID = StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("CustomerID")
            End If
        End Set
    End Property
    Private _CustomerID As String

    ''' <summary>
    ''' There are no comments for CompanyName in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), DataMember()> _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("CompanyName")
            Me._CompanyName = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("CompanyName")
        End Set
    End Property
    Private _CompanyName As String

    ''' <summary>
    ''' There are no comments for ContactName in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ContactName() As String
        Get
            Return Me._ContactName
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ContactName")
            Me._ContactName = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ContactName")
        End Set
    End Property
    Private _ContactName As String

    ''' <summary>
    ''' There are no comments for ContactTitle in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ContactTitle() As String
        Get
            Return Me._ContactTitle
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ContactTitle")
            Me._ContactTitle = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ContactTitle")
        End Set
    End Property
    Private _ContactTitle As String

    ''' <summary>
    ''' There are no comments for Address in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Address() As String
        Get
            Return Me._Address
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Address")
            Me._Address = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Address")
        End Set
    End Property
    Private _Address As String

    ''' <summary>
    ''' There are no comments for City in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property City() As String
        Get
            Return Me._City
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("City")
            Me._City = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("City")
        End Set
    End Property
    Private _City As String

    ''' <summary>
    ''' There are no comments for Region in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Region() As String
        Get
            Return Me._Region
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Region")
            Me._Region = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Region")
        End Set
    End Property
    Private _Region As String

    ''' <summary>
    ''' There are no comments for PostalCode in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property PostalCode() As String
        Get
            Return Me._PostalCode
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("PostalCode")
            Me._PostalCode = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("PostalCode")
        End Set
    End Property
    Private _PostalCode As String

    ''' <summary>
    ''' There are no comments for Country in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Country() As String
        Get
            Return Me._Country
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Country")
            Me._Country = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Country")
        End Set
    End Property
    Private _Country As String

    ''' <summary>
    ''' There are no comments for Phone in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Phone() As String
        Get
            Return Me._Phone
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Phone")
            Me._Phone = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Phone")
        End Set
    End Property
    Private _Phone As String

    ''' <summary>
    ''' There are no comments for Fax in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Fax")
            Me._Fax = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Fax")
        End Set
    End Property
    Private _Fax As String
#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' There are no comments for Orders in the schema.
    ''' </summary>
    <SoapIgnore(), XmlIgnore(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Orders"), DataMemberAttribute()> _
    Public Property Orders As EntityCollection(Of Order)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order)("NorthwindModel.FK_Orders_Customers", "Orders")
        End Get
        Set(value As EntityCollection(Of Order))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order)("NorthwindModel.FK_Orders_Customers", "Orders", value)
            End If
        End Set
    End Property

#End Region

End Class

''' <summary>
''' There are no comments for Order in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order"), Serializable(), DataContract(IsReference:=True)> _
Public Class Order
    Inherits EntityObject

#Region "Factory Method"

    ''' <summary>
    ''' Create a new Order object.
    ''' </summary>
    ''' <param name="orderID">Initial value of the OrderID property.</param>
    Public Shared Function CreateOrder(orderID As Integer) As Order
        Dim newOrder As New Order()
        newOrder.OrderID = orderID
        Return newOrder
    End Function

#End Region

#Region "Primitive Properties"

    ''' <summary>
    ''' There are no comments for OrderID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMember()> _
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set(value As Integer)
            If (Me._OrderID <> value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Integer

    ''' <summary>
    ''' There are no comments for CustomerID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("CustomerID")
            Me._CustomerID = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As String

    ''' <summary>
    ''' There are no comments for EmployeeID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property EmployeeID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set(value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("EmployeeID")
            Me._EmployeeID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    Private _EmployeeID As Global.System.Nullable(Of Integer)

    ''' <summary>
    ''' There are no comments for OrderDate in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property OrderDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._OrderDate
        End Get
        Set(value As Global.System.Nullable(Of Date))
            Me.ReportPropertyChanging("OrderDate")
            Me._OrderDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderDate")
        End Set
    End Property
    Private _OrderDate As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' There are no comments for RequiredDate in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property RequiredDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._RequiredDate
        End Get
        Set(value As Global.System.Nullable(Of Date))
            Me.ReportPropertyChanging("RequiredDate")
            Me._RequiredDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    Private _RequiredDate As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' There are no comments for ShippedDate in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShippedDate() As Global.System.Nullable(Of Date)
        Get
            Return Me._ShippedDate
        End Get
        Set(value As Global.System.Nullable(Of Date))
            Me.ReportPropertyChanging("ShippedDate")
            Me._ShippedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    Private _ShippedDate As Global.System.Nullable(Of Date)

    ''' <summary>
    ''' There are no comments for ShipVia in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipVia() As Global.System.Nullable(Of Integer)
        Get
            Return Me._ShipVia
        End Get
        Set(value As Global.System.Nullable(Of Integer))
            Me.ReportPropertyChanging("ShipVia")
            Me._ShipVia = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShipVia")
        End Set
    End Property
    Private _ShipVia As Global.System.Nullable(Of Integer)

    ''' <summary>
    ''' There are no comments for Freight in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property Freight() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._Freight
        End Get
        Set(value As Global.System.Nullable(Of Decimal))
            Me.ReportPropertyChanging("Freight")
            Me._Freight = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Global.System.Nullable(Of Decimal)

    ''' <summary>
    ''' There are no comments for ShipName in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipName() As String
        Get
            Return Me._ShipName
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ShipName")
            Me._ShipName = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipName")
        End Set
    End Property
    Private _ShipName As String

    ''' <summary>
    ''' There are no comments for ShipAddress in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipAddress() As String
        Get
            Return Me._ShipAddress
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ShipAddress")
            Me._ShipAddress = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    Private _ShipAddress As String

    ''' <summary>
    ''' There are no comments for ShipCity in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipCity() As String
        Get
            Return Me._ShipCity
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ShipCity")
            Me._ShipCity = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipCity")
        End Set
    End Property
    Private _ShipCity As String

    ''' <summary>
    ''' There are no comments for ShipRegion in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipRegion() As String
        Get
            Return Me._ShipRegion
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ShipRegion")
            Me._ShipRegion = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    Private _ShipRegion As String

    ''' <summary>
    ''' There are no comments for ShipPostalCode in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipPostalCode() As String
        Get
            Return Me._ShipPostalCode
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ShipPostalCode")
            Me._ShipPostalCode = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    Private _ShipPostalCode As String

    ''' <summary>
    ''' There are no comments for ShipCountry in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), DataMember()> _
    Public Property ShipCountry() As String
        Get
            Return Me._ShipCountry
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("ShipCountry")
            Me._ShipCountry = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    Private _ShipCountry As String
#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' There are no comments for Customer in the schema.
    ''' </summary>
    <XmlIgnore(), SoapIgnore(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Customers"), DataMemberAttribute()> _
    Public Property Customer As Customer
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers").Value
        End Get
        Set(value As Customer)
            DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers").Value = value
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for Customer in the schema.
    ''' </summary>
    <BrowsableAttribute(False), DataMemberAttribute()> _
    Public Property CustomerReference As EntityReference(Of Customer)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers")
        End Get
        Set(value As EntityReference(Of Customer))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' There are no comments for Order_Details in the schema.
    ''' </summary>
    <XmlIgnore(), SoapIgnore(), EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Orders", "Order_Details"), DataMemberAttribute()> _
    Public Property Order_Details As EntityCollection(Of Order_Detail)
        Get
            Return DirectCast(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Orders", "Order_Details")
        End Get
        Set(value As EntityCollection(Of Order_Detail))
            If (Not (value) Is Nothing) Then
                DirectCast(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Orders", "Order_Details", value)
            End If
        End Set
    End Property

#End Region

End Class

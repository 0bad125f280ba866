Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Metadata.Edm
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

#Region "Contexts"

''' <summary> 
''' No Metadata Documentation available. 
''' </summary> 
Partial Public Class NorthwindEntities
    Inherits ObjectContext

#Region "Constructors"

    ''' <summary> 
    ''' Initializes a new NorthwindEntities object using the connection string found in the 'NorthwindEntities' section of the application configuration file. 
    ''' </summary> 
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

    ''' <summary> 
    ''' Initialize a new NorthwindEntities object. 
    ''' </summary> 
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

    ''' <summary> 
    ''' Initialize a new NorthwindEntities object. 
    ''' </summary> 
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

#End Region

    Partial Private Sub OnContextCreated()
    End Sub

#Region "ObjectSet Properties"

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    Public ReadOnly Property Orders() As ObjectSet(Of Order)
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of Order)("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    Private _Orders As ObjectSet(Of Order)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    Public ReadOnly Property Products() As ObjectSet(Of Product)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Product)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    Private _Products As ObjectSet(Of Product)

#End Region

#Region "AddTo Methods"

    ''' <summary> 
    ''' Deprecated Method for adding a new object to the Orders EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead. 
    ''' </summary> 
    Public Sub AddToOrders(ByVal order As Order)
        MyBase.AddObject("Orders", order)
    End Sub

    ''' <summary> 
    ''' Deprecated Method for adding a new object to the Products EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead. 
    ''' </summary> 
    Public Sub AddToProducts(ByVal product As Product)
        MyBase.AddObject("Products", product)
    End Sub

#End Region

End Class

#End Region

#Region "Entities"

''' <summary> 
''' No Metadata Documentation available. 
''' </summary> 
<Serializable()> _
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order")> _
<DataContract(IsReference:=True)> _
Partial Public Class Order
    Inherits EntityObject

#Region "Factory Method"

    ''' <summary> 
    ''' Create a new Order object. 
    ''' </summary> 
    ''' <param name="orderID">Initial value of OrderID.</param> 
    Public Shared Function CreateOrder(ByVal orderID As Integer) As Order
        Dim order As New Order
        order.OrderID = orderID
        Return order
    End Function

#End Region

#Region "Primitive Properties"

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property OrderID() As Integer
        Get
            Return Me._OrderID
        End Get
        Set(ByVal value As Integer)
            If (Me._OrderID <> value) Then
                Me.ReportPropertyChanging("OrderID")
                Me._OrderID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("OrderID")
            End If
        End Set
    End Property
    Private _OrderID As Integer

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property CustomerID() As String
        Get
            Return Me._CustomerID
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("CustomerID")
            Me._CustomerID = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("CustomerID")
        End Set
    End Property
    Private _CustomerID As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property EmployeeID() As Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("EmployeeID")
            Me._EmployeeID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EmployeeID")
        End Set
    End Property
    Private _EmployeeID As Nullable(Of Integer)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property OrderDate() As Nullable(Of Date)
        Get
            Return Me._OrderDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.ReportPropertyChanging("OrderDate")
            Me._OrderDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("OrderDate")
        End Set
    End Property
    Private _OrderDate As Nullable(Of Date)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property RequiredDate() As Nullable(Of Date)
        Get
            Return Me._RequiredDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.ReportPropertyChanging("RequiredDate")
            Me._RequiredDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RequiredDate")
        End Set
    End Property
    Private _RequiredDate As Nullable(Of Date)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShippedDate() As Nullable(Of Date)
        Get
            Return Me._ShippedDate
        End Get
        Set(ByVal value As Nullable(Of Date))
            Me.ReportPropertyChanging("ShippedDate")
            Me._ShippedDate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShippedDate")
        End Set
    End Property
    Private _ShippedDate As Nullable(Of Date)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipVia() As Nullable(Of Integer)
        Get
            Return Me._ShipVia
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("ShipVia")
            Me._ShipVia = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ShipVia")
        End Set
    End Property
    Private _ShipVia As Nullable(Of Integer)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property Freight() As Nullable(Of Decimal)
        Get
            Return Me._Freight
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("Freight")
            Me._Freight = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Freight")
        End Set
    End Property
    Private _Freight As Nullable(Of Decimal)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipName() As String
        Get
            Return Me._ShipName
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ShipName")
            Me._ShipName = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipName")
        End Set
    End Property
    Private _ShipName As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipAddress() As String
        Get
            Return Me._ShipAddress
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ShipAddress")
            Me._ShipAddress = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipAddress")
        End Set
    End Property
    Private _ShipAddress As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipCity() As String
        Get
            Return Me._ShipCity
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ShipCity")
            Me._ShipCity = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipCity")
        End Set
    End Property
    Private _ShipCity As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipRegion() As String
        Get
            Return Me._ShipRegion
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ShipRegion")
            Me._ShipRegion = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipRegion")
        End Set
    End Property
    Private _ShipRegion As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipPostalCode() As String
        Get
            Return Me._ShipPostalCode
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ShipPostalCode")
            Me._ShipPostalCode = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipPostalCode")
        End Set
    End Property
    Private _ShipPostalCode As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ShipCountry() As String
        Get
            Return Me._ShipCountry
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ShipCountry")
            Me._ShipCountry = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("ShipCountry")
        End Set
    End Property
    Private _ShipCountry As String

#End Region
End Class

''' <summary> 
''' No Metadata Documentation available. 
''' </summary> 
<Serializable()> _
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Product")> _
<DataContract(IsReference:=True)> _
Partial Public Class Product
    Inherits EntityObject

#Region "Factory Method"

    ''' <summary> 
    ''' Create a new Product object. 
    ''' </summary> 
    ''' <param name="productID">Initial value of ProductID.</param> 
    ''' <param name="productName">Initial value of ProductName.</param> 
    ''' <param name="discontinued">Initial value of Discontinued.</param> 
    Public Shared Function CreateProduct(ByVal productID As Integer, ByVal productName As String, ByVal discontinued As Boolean) As Product
        Dim product As New Product
        product.ProductID = productID
        product.ProductName = productName
        product.Discontinued = discontinued
        Return product
    End Function

#End Region

#Region "Primitive Properties"

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property ProductID() As Integer
        Get
            Return Me._ProductID
        End Get
        Set(ByVal value As Integer)
            If (Me._ProductID <> value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Integer

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("ProductName")
            Me._ProductName = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property SupplierID() As Nullable(Of Integer)
        Get
            Return Me._SupplierID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("SupplierID")
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As Nullable(Of Integer)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property CategoryID() As Nullable(Of Integer)
        Get
            Return Me._CategoryID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As Nullable(Of Integer)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set(ByVal value As String)
            Me.ReportPropertyChanging("QuantityPerUnit")
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property UnitPrice() As Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Nullable(Of Decimal)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property UnitsInStock() As Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set(ByVal value As Nullable(Of Short))
            Me.ReportPropertyChanging("UnitsInStock")
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As Nullable(Of Short)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property UnitsOnOrder() As Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set(ByVal value As Nullable(Of Short))
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As Nullable(Of Short)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
    <DataMemberAttribute()> _
    Public Property ReorderLevel() As Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set(ByVal value As Nullable(Of Short))
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As Nullable(Of Short)

    ''' <summary> 
    ''' No Metadata Documentation available. 
    ''' </summary> 
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
    <DataMemberAttribute()> _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As Boolean)
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean

#End Region
End Class

#End Region

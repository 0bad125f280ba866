Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

Partial Public Class NorthwindEntities
    Inherits ObjectContext
    
    #Region "Constructors"
    
    '''<summary>
    '''Initializes a new NorthwindEntities object using the connection string found in the 'NorthwindEntities' section of the application configuration file.
    '''</summary>
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        Me.OnContextCreated
    End Sub
    
    '''<summary>
    '''Initialize a new NorthwindEntities object.
    '''</summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        Me.OnContextCreated
    End Sub
    
    '''<summary>
    '''Initialize a new NorthwindEntities object.
    '''</summary>
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        Me.OnContextCreated
    End Sub
    
    #End Region
    
    #Region "Partial Methods"
    
    Partial Private Sub OnContextCreated()
    End Sub
    
    #End Region
    
    #Region "ObjectSet Properties"
    
    Private _Categories As ObjectSet(Of Category)
    Public ReadOnly Property Categories() As ObjectSet(Of Category)
        Get
            If (Me._Categories Is Nothing) Then
                Me._Categories = MyBase.CreateObjectSet(Of Category)("Categories")
            End If
            Return Me._Categories
        End Get
    End Property
    
    Private _Products As ObjectSet(Of Product)
    Public ReadOnly Property Products() As ObjectSet(Of Product)
        Get
            If (Me._Products Is Nothing) Then
                Me._Products = MyBase.CreateObjectSet(Of Product)("Products")
            End If
            Return Me._Products
        End Get
    End Property
    
    #End Region
    
    #Region "AddTo Methods"
    
    '''<summary>
    '''Deprecated Method for adding a new object to the Categories EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    '''</summary>
    Public Sub AddToCategories(ByVal category As Category)
        MyBase.AddObject("Categories", category)
    End Sub

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Products EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToProducts(ByVal product As Product)
        MyBase.AddObject("Products", product)
    End Sub

    #End Region
    
    #Region "Function Imports"
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    Public Function TenMostExpensiveProducts() As ObjectResult(Of String)
        Return MyBase.ExecuteFunction(Of String)("TenMostExpensiveProducts")
    End Function
    
    #End Region
    
End Class

#Region "Entities"


'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Category")> _
<Serializable(), _
DataContractAttribute(IsReference:=true)> _
Partial Public Class Category
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Category object.
    '''</summary>
    '''<param name="categoryID">Initial value of the CategoryID property.</param>
    '''<param name="categoryName">Initial value of the CategoryName property.</param>
    Public Shared Function CreateCategory(ByVal categoryID As Integer, ByVal categoryName As String) As Category
        Dim category As New Category()
        category.CategoryID = categoryID
        category.CategoryName = categoryName
        Return category
    End Function
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property CategoryID() As Integer
        Get
            Return Me._CategoryID
        End Get
        Set
            If (Me._CategoryID <> value) Then
                Me.ReportPropertyChanging("CategoryID")
                Me._CategoryID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("CategoryID")
            End If
        End Set
    End Property
    Private _CategoryID As Integer
    
    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property CategoryName() As String
        Get
            Return Me._CategoryName
        End Get
        Set
            Me.ReportPropertyChanging("CategoryName")
            Me._CategoryName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CategoryName")
        End Set
    End Property
    Private _CategoryName As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property Description() As String
        Get
            Return Me._Description
        End Get
        Set
            Me.ReportPropertyChanging("Description")
            Me._Description = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Description")
        End Set
    End Property
    Private _Description As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property Picture() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._Picture)
        End Get
        Set
            Me.ReportPropertyChanging("Picture")
            Me._Picture = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Picture")
        End Set
    End Property
    Private _Picture As Byte()
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Products"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property Products() As EntityCollection(Of Product)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Product)("NorthwindModel.FK_Products_Categories", "Products")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Product)("NorthwindModel.FK_Products_Categories", "Products", value)
            End If
        End Set
    End Property
    
End Class

'''<summary>
'''No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Product")> _
<Serializable(), _
DataContractAttribute(IsReference:=true)> _
Partial Public Class Product
    Inherits EntityObject
    
    '''<summary>
    '''Create a new Product object.
    '''</summary>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="productName">Initial value of the ProductName property.</param>
    '''<param name="discontinued">Initial value of the Discontinued property.</param>
    Public Shared Function CreateProduct(ByVal productID As Integer, ByVal productName As String, ByVal discontinued As Boolean) As Product
        Dim product As New Product()
        product.ProductID = productID
        product.ProductName = productName
        product.Discontinued = discontinued
        Return product
    End Function
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ProductID() As Integer
        Get
            Return Me._ProductID
        End Get
        Set
            If (Me._ProductID <> value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Integer
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ProductName() As String
        Get
            Return Me._ProductName
        End Get
        Set
            Me.ReportPropertyChanging("ProductName")
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property SupplierID() As Global.System.Nullable(Of Integer)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As Global.System.Nullable(Of Integer)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property QuantityPerUnit() As String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As String
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property UnitPrice() As Global.System.Nullable(Of Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Global.System.Nullable(Of Decimal)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property UnitsInStock() As Global.System.Nullable(Of Short)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property UnitsOnOrder() As Global.System.Nullable(Of Short)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property ReorderLevel() As Global.System.Nullable(Of Short)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As Global.System.Nullable(Of Short)
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Discontinued() As Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.OnDiscontinuedChanging(value)
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Boolean
    Private Sub OnDiscontinuedChanging(ByVal value As Boolean)
        If value AndAlso Me.EntityState = Global.System.Data.EntityState.Added Then
            Throw New ArgumentException("Although supported, please avoid adding discontinued products if they are new additions")
        End If
    End Sub
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Categories"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()> _
    Public Property Category() As Category
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories").Value = value
        End Set
    End Property
    
    '''<summary>
    '''No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()> _
    Public Property CategoryReference() As EntityReference(Of Category)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories", value)
            End If
        End Set
    End Property
    
End Class

#End Region

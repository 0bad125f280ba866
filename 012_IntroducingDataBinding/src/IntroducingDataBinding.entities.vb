' Defines the Product entity of the NorthwindModel conceptual model for the Entity Framework,
' built on EntityObject. Each scalar property stores its value in a private field and wraps every
' write in ReportPropertyChanging and ReportPropertyChanged, so the object context's change
' tracker and any bound controls see the edit. The navigation properties hold no fields; they
' reach the related Category and Order_Detail entities through the RelationshipManager, keyed by
' relationship name and role. CreateProduct fills the three non-nullable members at once.
Imports System.ComponentModel
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' There are no comments for Product in the schema.
''' IsReference lets the data contract serializer keep object identity, so cycles through the
''' navigation properties below are written once instead of looping.
''' </summary>
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Product")> _
Public Class Product
    Inherits EntityObject
    #Region "Factory Method"
    
    '''<summary>
    ''' Create a new Product object.
    '''</summary>
    '''<param name="productID">Initial value of the ProductID property.</param>
    '''<param name="productName">Initial value of the ProductName property.</param>
    '''<param name="discontinued">Initial value of the Discontinued property.</param>
    Public Shared Function CreateProduct(productID As Global.System.Int32, productName As Global.System.String, discontinued As Global.System.Boolean) As Product
        ' Only the key, the name and the Discontinued flag are set here; every nullable property
        ' stays Nothing until assigned.
        Dim newProduct As New Product()
        newProduct.ProductID = productID
        newProduct.ProductName = productName
        newProduct.Discontinued = discontinued
        Return newProduct
    End Function

    #End Region

    #Region "Primitive Properties"
    
    ''' <summary>
    ''' EntityKeyProperty marks ProductID as the entity key, so the context uses it to tell Product
    ''' instances apart.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ProductID As Global.System.Int32
        Get
            Return Me._ProductID
        End Get
        Set
            ' ProductID is the only setter that compares before reporting, so assigning the
            ' current key raises no notifications; the other setters report even when the new
            ' value equals the old one.
            If (Me._ProductID <> value) Then
                Me.ReportPropertyChanging("ProductID")
                Me._ProductID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ProductID")
            End If
        End Set
    End Property
    Private _ProductID As Global.System.Int32
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ProductName As Global.System.String
        Get
            Return Me._ProductName
        End Get
        Set
            Me.ReportPropertyChanging("ProductName")
            ' The second argument states whether Nothing is allowed; with False, SetValidValue
            ' rejects Nothing, matching IsNullable:=false on the attribute above.
            Me._ProductName = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("ProductName")
        End Set
    End Property
    Private _ProductName As Global.System.String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property SupplierID As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._SupplierID
        End Get
        Set
            Me.ReportPropertyChanging("SupplierID")
            ' For Nullable(Of Int32), Nothing passes through SetValidValue, so clearing SupplierID
            ' stores an empty value.
            Me._SupplierID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SupplierID")
        End Set
    End Property
    Private _SupplierID As Global.System.Nullable(Of Global.System.Int32)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property CategoryID As Global.System.Nullable(Of Global.System.Int32)
        Get
            Return Me._CategoryID
        End Get
        Set
            Me.ReportPropertyChanging("CategoryID")
            Me._CategoryID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("CategoryID")
        End Set
    End Property
    Private _CategoryID As Global.System.Nullable(Of Global.System.Int32)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property QuantityPerUnit As Global.System.String
        Get
            Return Me._QuantityPerUnit
        End Get
        Set
            Me.ReportPropertyChanging("QuantityPerUnit")
            ' True lets QuantityPerUnit hold Nothing, matching its IsNullable:=true column.
            Me._QuantityPerUnit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("QuantityPerUnit")
        End Set
    End Property
    Private _QuantityPerUnit As Global.System.String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property UnitPrice As Global.System.Nullable(Of Global.System.Decimal)
        Get
            Return Me._UnitPrice
        End Get
        Set
            Me.ReportPropertyChanging("UnitPrice")
            ' UnitPrice is Nullable(Of Decimal), so Nothing here means no price rather than zero.
            Me._UnitPrice = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitPrice")
        End Set
    End Property
    Private _UnitPrice As Global.System.Nullable(Of Global.System.Decimal)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property UnitsInStock As Global.System.Nullable(Of Global.System.Int16)
        Get
            Return Me._UnitsInStock
        End Get
        Set
            Me.ReportPropertyChanging("UnitsInStock")
            ' The three stock fields are Int16, so values outside -32768..32767 cannot be
            ' assigned.
            Me._UnitsInStock = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsInStock")
        End Set
    End Property
    Private _UnitsInStock As Global.System.Nullable(Of Global.System.Int16)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property UnitsOnOrder As Global.System.Nullable(Of Global.System.Int16)
        Get
            Return Me._UnitsOnOrder
        End Get
        Set
            Me.ReportPropertyChanging("UnitsOnOrder")
            Me._UnitsOnOrder = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("UnitsOnOrder")
        End Set
    End Property
    Private _UnitsOnOrder As Global.System.Nullable(Of Global.System.Int16)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property ReorderLevel As Global.System.Nullable(Of Global.System.Int16)
        Get
            Return Me._ReorderLevel
        End Get
        Set
            Me.ReportPropertyChanging("ReorderLevel")
            Me._ReorderLevel = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ReorderLevel")
        End Set
    End Property
    Private _ReorderLevel As Global.System.Nullable(Of Global.System.Int16)
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Discontinued As Global.System.Boolean
        Get
            Return Me._Discontinued
        End Get
        Set
            Me.ReportPropertyChanging("Discontinued")
            Me._Discontinued = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Discontinued")
        End Set
    End Property
    Private _Discontinued As Global.System.Boolean
    
    #End Region

    #Region "Navigation Properties"
    
    ''' <summary>
    ''' XmlIgnore and SoapIgnore keep the XML and SOAP serializers from walking into the related
    ''' Category, while DataMember keeps it for the data contract serializer.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Products_Categories", "Categories")> _
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    Public Property Category As Category
        Get
            ' Value is Nothing when no Category is related or when the related one has not been
            ' loaded.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories").Value
        End Get
        Set
            ' Assigning here changes the relationship held by the RelationshipManager rather than
            ' a field on this object.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable(False) hides the raw EntityReference from designers and property grids, leaving
    ''' Category as the visible member.
    ''' </summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property CategoryReference As EntityReference(Of Category)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories")
        End Get
        Set
            ' Nothing is ignored, so the existing reference stays in place; a non-Nothing
            ' reference is attached to this entity's relationship manager.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Category)("NorthwindModel.FK_Products_Categories", "Categories", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Order_Details is a collection navigation, one Product to many Order_Detail rows through
    ''' FK_Order_Details_Products.
    ''' </summary>
    <EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Order_Details_Products", "Order_Details")> _
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    Public Property Order_Details As EntityCollection(Of Order_Detail)
        Get
            ' Adding to or removing from the returned collection changes which Order_Detail
            ' entities are related to this Product.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Products", "Order_Details")
        End Get
        Set
            ' As with CategoryReference, a Nothing assignment is ignored and the current
            ' collection stays.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Order_Detail)("NorthwindModel.FK_Order_Details_Products", "Order_Details", value)
            End If
        End Set
    End Property

    #End Region

End Class

' Defines the Order entity for NorthwindModel, which Entity Framework fills from the database and
' which can be serialized through DataContract, XML or binary formatters. Each scalar property
' keeps its value in a private backing field, and its setter wraps the assignment between
' ReportPropertyChanging and ReportPropertyChanged so the change tracker sees the value before and
' after the edit. The navigation properties have no fields of their own; they read and write the
' Customer link through the entity's RelationshipManager, using one relationship name and one role
' name.
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' IsReference:=True makes the DataContractSerializer write each shared object once and refer to it
''' afterwards, so Orders and their Customer in one graph are not repeated.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Order")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class [Order]
	Inherits EntityObject

	''' <summary>
	''' The empty public constructor lets the framework and the serializers create an instance first
	''' and set its properties afterwards.
	''' </summary>
	<DebuggerNonUserCode()> _
	Public Sub New()
	End Sub

	#Region "Factory Method"
	''' <summary>
	''' Create a new Order object.
	''' </summary>
	Public Shared Function CreateOrder(orderID As Integer) As [Order]
		' Only the key is set here; the strings and nullable fields stay Nothing. For example,
		' CreateOrder(10248) yields OrderID 10248 and CustomerID Nothing.
		Dim newOrder As New [Order]
		newOrder.OrderID = orderID
		Return newOrder
	End Function
	#End Region
	#Region "Primitive Properties"
	''' <summary>
	''' EntityKeyProperty:=True makes OrderID the identity the change tracker uses to match this
	''' object to its row.
	''' </summary>
	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
	<DataMemberAttribute()> _
	Public Property OrderID() As Integer
		Get
			Return Me._OrderID
		End Get
		Set
			' Only the key setter checks for an unchanged value: setting OrderID to 5 when it is
			' already 5 raises no events. The other setters report a change even for the same
			' value.
			If Me._OrderID <> value Then
				' Changing must come before the field is written so the tracker can capture the
				' old value; Changed then records the new one.
				Me.ReportPropertyChanging("OrderID")
				Me._OrderID = StructuralObject.SetValidValue(value)
				Me.ReportPropertyChanged("OrderID")
			End If
		End Set
	End Property
	Private _OrderID As Integer
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property CustomerID() As String
		Get
			Return Me._CustomerID
		End Get
		Set
			Me.ReportPropertyChanging("CustomerID")
			' The True argument marks the string as nullable, so Nothing is stored instead of
			' raising a constraint error.
			Me._CustomerID = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("CustomerID")
		End Set
	End Property
	Private _CustomerID As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property EmployeeID() As Global.System.Nullable(Of Integer)
		Get
			Return Me._EmployeeID
		End Get
		Set
			Me.ReportPropertyChanging("EmployeeID")
			' A nullable value passes through unchanged, including Nothing.
			Me._EmployeeID = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("EmployeeID")
		End Set
	End Property
	Private _EmployeeID As Global.System.Nullable(Of Integer)
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property OrderDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._OrderDate
		End Get
		Set
			Me.ReportPropertyChanging("OrderDate")
			Me._OrderDate = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("OrderDate")
		End Set
	End Property
	Private _OrderDate As Global.System.Nullable(Of Date)
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property RequiredDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._RequiredDate
		End Get
		Set
			Me.ReportPropertyChanging("RequiredDate")
			Me._RequiredDate = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("RequiredDate")
		End Set
	End Property
	Private _RequiredDate As Global.System.Nullable(Of Date)
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShippedDate() As Global.System.Nullable(Of Date)
		Get
			Return Me._ShippedDate
		End Get
		Set
			Me.ReportPropertyChanging("ShippedDate")
			Me._ShippedDate = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ShippedDate")
		End Set
	End Property
	Private _ShippedDate As Global.System.Nullable(Of Date)
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipVia() As Global.System.Nullable(Of Integer)
		Get
			Return Me._ShipVia
		End Get
		Set
			Me.ReportPropertyChanging("ShipVia")
			Me._ShipVia = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("ShipVia")
		End Set
	End Property
	Private _ShipVia As Global.System.Nullable(Of Integer)
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property Freight() As Global.System.Nullable(Of Decimal)
		Get
			Return Me._Freight
		End Get
		Set
			Me.ReportPropertyChanging("Freight")
			' Freight follows the same report, assign, report pattern; any Decimal value or
			' Nothing is accepted.
			Me._Freight = StructuralObject.SetValidValue(value)
			Me.ReportPropertyChanged("Freight")
		End Set
	End Property
	Private _Freight As Global.System.Nullable(Of Decimal)
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipName() As String
		Get
			Return Me._ShipName
		End Get
		Set
			Me.ReportPropertyChanging("ShipName")
			Me._ShipName = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("ShipName")
		End Set
	End Property
	Private _ShipName As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipAddress() As String
		Get
			Return Me._ShipAddress
		End Get
		Set
			Me.ReportPropertyChanging("ShipAddress")
			Me._ShipAddress = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("ShipAddress")
		End Set
	End Property
	Private _ShipAddress As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipCity() As String
		Get
			Return Me._ShipCity
		End Get
		Set
			Me.ReportPropertyChanging("ShipCity")
			Me._ShipCity = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("ShipCity")
		End Set
	End Property
	Private _ShipCity As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipRegion() As String
		Get
			Return Me._ShipRegion
		End Get
		Set
			Me.ReportPropertyChanging("ShipRegion")
			Me._ShipRegion = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("ShipRegion")
		End Set
	End Property
	Private _ShipRegion As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipPostalCode() As String
		Get
			Return Me._ShipPostalCode
		End Get
		Set
			Me.ReportPropertyChanging("ShipPostalCode")
			Me._ShipPostalCode = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("ShipPostalCode")
		End Set
	End Property
	Private _ShipPostalCode As String
	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)> _
	<DataMemberAttribute()> _
	Public Property ShipCountry() As String
		Get
			Return Me._ShipCountry
		End Get
		Set
			Me.ReportPropertyChanging("ShipCountry")
			' ShipCountry is the last scalar, and like the other strings it accepts Nothing.
			Me._ShipCountry = StructuralObject.SetValidValue(value, True)
			Me.ReportPropertyChanged("ShipCountry")
		End Set
	End Property
	Private _ShipCountry As String
	#End Region
	#Region "Navigation Properties"
	''' <summary>
	''' XmlIgnore and SoapIgnore keep the Customer object out of XML and SOAP output, while
	''' DataMember keeps it in DataContract output.
	''' </summary>
	<XmlIgnore(), SoapIgnore()> _
	<DataMemberAttribute()> _
	<EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Customers")> _
	Public Property Customer() As Customer
		Get
			' The relationship and role names must match the EdmRelationshipNavigationProperty
			' attribute above. Value is Nothing when no related Customer is present in the
			' reference.
			Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers").Value
		End Get
		Set
			' Assigning through the reference updates the relationship in the RelationshipManager;
			' assigning Nothing removes the link.
			CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers").Value = value
		End Set
	End Property
	<BrowsableAttribute(False)> _
	<DataMemberAttribute()> _
	Public Property CustomerReference() As EntityReference(Of Customer)
		Get
			' Returns the EntityReference itself rather than the Customer, so callers can work
			' with the link directly.
			Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers")
		End Get
		Set
			' A Nothing assignment is ignored. Otherwise InitializeRelatedReference attaches the
			' supplied reference, such as one rebuilt by the serializer, to this entity's
			' RelationshipManager.
			If (Not (value) Is Nothing) Then
				CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Customer)("NorthwindModel.FK_Orders_Customers", "Customers", value)
			End If
		End Set
	End Property
	#End Region
End Class

Imports System.Data.Metadata.Edm
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

' The model's CLR types are mapped by attributes: the assembly names its schema and the association
' between Order and Customer.
<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Orders_Customers", "Customers", RelationshipMultiplicity.ZeroOrOne, GetType(Customer), "Orders", RelationshipMultiplicity.Many, GetType([Order]))>

''' <summary>
''' The Customer entity type of NorthwindModel, the principal end of an Order's Customer.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="NorthwindModel", Name:="Customer")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Public Class Customer
	Inherits EntityObject

	''' <summary>
	''' Only the two non-nullable properties are set here; both setters reject Nothing, so a null
	''' argument throws.
	''' </summary>
	Public Shared Function CreateCustomer(customerID As String, companyName As String) As Customer
		Dim newCustomer As New Customer
		newCustomer.CustomerID = customerID
		newCustomer.CompanyName = companyName
		Return newCustomer
	End Function

	<EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)> _
	<DataMemberAttribute()> _
	Public Property CustomerID() As String
		Get
			Return Me._CustomerID
		End Get
		Set
			' This key setter skips the change reports when the value is the same, so setting the
			' same ID raises no PropertyChanged.
			If Me._CustomerID <> value Then
				Me.ReportPropertyChanging("CustomerID")
				' Changing is reported before the field is written and Changed after it, so change
				' tracking sees the value on both sides; passing False to SetValidValue makes
				' Nothing throw a ConstraintException.
				Me._CustomerID = StructuralObject.SetValidValue(value, False)
				Me.ReportPropertyChanged("CustomerID")
			End If
		End Set
	End Property
	Private _CustomerID As String

	<EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)> _
	<DataMemberAttribute()> _
	Public Property CompanyName() As String
		Get
			Return Me._CompanyName
		End Get
		Set
			' Unlike CustomerID, this setter reports a change even when the same name is assigned
			' again.
			Me.ReportPropertyChanging("CompanyName")
			Me._CompanyName = StructuralObject.SetValidValue(value, False)
			Me.ReportPropertyChanged("CompanyName")
		End Set
	End Property
	Private _CompanyName As String

	''' <summary>
	''' XmlIgnore stops XmlSerializer from writing Orders, while DataMember lets
	''' DataContractSerializer include it; IsReference on the class lets a customer and its orders
	''' refer to each other.
	''' </summary>
	<XmlIgnore(), SoapIgnore()> _
	<DataMemberAttribute()> _
	<EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Orders")> _
	Public Property Orders() As EntityCollection(Of [Order])
		Get
			' The relationship manager supplies the collection, found by the association named in
			' the assembly attribute and this end's role.
			Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of [Order])("NorthwindModel.FK_Orders_Customers", "Orders")
		End Get
		Set
			' A value of Nothing is ignored; a non-null collection is handed to the relationship
			' manager to initialize this end.
			If value IsNot Nothing Then
				CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of [Order])("NorthwindModel.FK_Orders_Customers", "Orders", value)
			End If
		End Set
	End Property
End Class

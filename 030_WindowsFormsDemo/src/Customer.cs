/*
 * Defines an Entity Framework entity object for a customer in the NorthwindModel conceptual model,
 * with one string-backed property per column and an Orders navigation collection. Each scalar
 * setter calls ReportPropertyChanging before storing the value and ReportPropertyChanged after it,
 * so the object context's change tracking sees the edit. Between those calls,
 * StructuralObject.SetValidValue applies the nullability that the property's attribute declares.
 * CreateCustomer fills in the two non-nullable properties, while Orders has no field and is
 * resolved through the relationship manager on every access.
 */
using System.Runtime.Serialization;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;

namespace WindowsFormsDemo
{
    /// <summary>
    /// DataContract with IsReference = true keeps object identity during data-contract
    /// serialization, so an entity reached along several paths in a graph is written once and
    /// referenced afterwards rather than duplicated.
    /// </summary>
    [System.Serializable()]
    [global::System.Data.Objects.DataClasses.EdmEntityType(NamespaceName = "NorthwindModel", Name = "Customer")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference = true)]
    public class Customer : global::System.Data.Objects.DataClasses.EntityObject
    {
        #region Factory Method

        /// <summary>
        /// Create a new Customer object.
        /// </summary>
        /// <param name="customerID">Initial value of the CustomerID property.</param>
        /// <param name="companyName">Initial value of the CompanyName property.</param>
        public static Customer CreateCustomer(string customerID, string companyName)
        {
            // The default constructor leaves every backing field null, so only the two properties
            // assigned below have values on return.
            Customer customer = new Customer();
            // Assigning through the setters rather than the fields means both required values pass
            // through SetValidValue with nulls disallowed, and the change events fire as for any
            // other edit.
            customer.CustomerID = customerID;
            customer.CompanyName = companyName;

            return customer;
        }

        #endregion

        #region Primitive Properties

        /// <summary>
        /// EntityKeyProperty = true makes this the value the context uses to identify the entity,
        /// and IsNullable = false matches the false passed to SetValidValue in the setter.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = true, IsNullable = false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string CustomerID
        {
            get { return _CustomerID; }
            set
            {
                // Assigning the value the key already holds raises no change events.
                if (_CustomerID != value)
                {
                    // The changing notification must come before the field is overwritten so the
                    // tracker can still read the old value; swapping it with the assignment would
                    // report the new value as the original.
                    ReportPropertyChanging("CustomerID");
                    // The false argument tells SetValidValue that null is not allowed for this
                    // property.
                    _CustomerID = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                    ReportPropertyChanged("CustomerID");
                }
            }
        }
        /// <summary>
        /// Backing field for the key, null until CreateCustomer or the setter assigns it.
        /// </summary>
        private string _CustomerID;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string CompanyName
        {
            get { return _CompanyName; }
            set
            {
                // Unlike CustomerID, there is no equality check here, so assigning the value
                // already held still raises both events.
                ReportPropertyChanging("CompanyName");
                // Nulls are disallowed here, matching IsNullable = false on this property, the
                // only required column besides the key.
                _CompanyName = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("CompanyName");
            }
        }
        private string _CompanyName;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string ContactName
        {
            get { return _ContactName; }
            set
            {
                ReportPropertyChanging("ContactName");
                // The true argument permits null, matching IsNullable = true in the attribute; the
                // other optional columns below follow the same pattern.
                _ContactName = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("ContactName");
            }
        }
        private string _ContactName;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string ContactTitle
        {
            get { return _ContactTitle; }
            set
            {
                ReportPropertyChanging("ContactTitle");
                _ContactTitle = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                // The property name string passed to both report calls must match the property
                // itself, or the tracker records a change to the wrong member.
                ReportPropertyChanged("ContactTitle");
            }
        }
        private string _ContactTitle;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string Address
        {
            get { return _Address; }
            set
            {
                ReportPropertyChanging("Address");
                _Address = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("Address");
            }
        }
        private string _Address;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string City
        {
            get { return _City; }
            set
            {
                ReportPropertyChanging("City");
                _City = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("City");
            }
        }
        private string _City;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string Region
        {
            get { return _Region; }
            set
            {
                ReportPropertyChanging("Region");
                _Region = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("Region");
            }
        }
        private string _Region;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string PostalCode
        {
            get { return _PostalCode; }
            set
            {
                ReportPropertyChanging("PostalCode");
                _PostalCode = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                // Validation here only concerns null, so any string, including an empty one, is
                // stored as given.
                ReportPropertyChanged("PostalCode");
            }
        }
        private string _PostalCode;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string Country
        {
            get { return _Country; }
            set
            {
                ReportPropertyChanging("Country");
                _Country = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("Country");
            }
        }
        private string _Country;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string Phone
        {
            get { return _Phone; }
            set
            {
                ReportPropertyChanging("Phone");
                _Phone = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                // As with every scalar setter, the changed notification follows the store, so
                // listeners reading Phone at that point see the new value.
                ReportPropertyChanged("Phone");
            }
        }
        private string _Phone;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public string Fax
        {
            get { return _Fax; }
            set
            {
                ReportPropertyChanging("Fax");
                // Fax follows the same nullable pattern, so clearing it by assigning null is
                // accepted.
                _Fax = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("Fax");
            }
        }
        private string _Fax;
        #endregion

        #region Navigation Properties

        /// <summary>
        /// XmlIgnore and SoapIgnore keep the XML and SOAP serializers from writing the related
        /// orders, while DataMember still includes them when the data-contract serializer writes
        /// this entity.
        /// </summary>
        [XmlIgnore]
        [SoapIgnore]
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Orders")]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Data.Objects.DataClasses.EntityCollection<Order> Orders
        {
            get
            {
                // The collection is looked up by the relationship name
                // NorthwindModel.FK_Orders_Customers and the target role Orders; both strings must
                // match the association in the model, or the lookup cannot find the relationship.
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<Order>("NorthwindModel.FK_Orders_Customers", "Orders");
            }
            set
            {
                // A null assignment is ignored and leaves the current collection in place; only a
                // non-null collection is handed to InitializeRelatedCollection under the same
                // relationship name and role as the getter.
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<Order>("NorthwindModel.FK_Orders_Customers", "Orders", value);
                }
            }
        }
        #endregion
    }
}

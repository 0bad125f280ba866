/*
 * Maps the NorthwindModel Order entity onto an Entity Framework EntityObject. Each scalar setter
 * wraps its assignment in ReportPropertyChanging and ReportPropertyChanged, so the context's state
 * manager records the edit and a later SaveChanges on NorthwindEntities can write it. OrderID is
 * the entity key and OrderDate is nullable. Customer and CustomerReference keep no field of their
 * own. Both go through the entity's RelationshipManager to the FK_Orders_Customers association
 * that the assembly attribute in NorthwindEntities.cs declares, so the relationship and role names
 * here must match that attribute. CreateOrder builds an order that no context tracks yet, with
 * only its key set.
 */
using System;
using System.Runtime.Serialization;
using System.Data.Objects.DataClasses;
using System.Xml.Serialization;

namespace WindowsFormsDemo
{
    /// <summary>
    /// Entity type mapped to Order in the NorthwindModel model, the many side of a customer's
    /// FK_Orders_Customers association.
    /// </summary>
    [System.Serializable()]
    [global::System.Data.Objects.DataClasses.EdmEntityType(NamespaceName = "NorthwindModel", Name = "Order")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference = true)]
    public class Order : global::System.Data.Objects.DataClasses.EntityObject
    {
        #region Factory Method

        /// <summary>
        /// Create a new Order object.
        /// </summary>
        /// <param name="orderID">Initial value of the OrderID property.</param>
        public static Order CreateOrder(int orderID)
        {
            Order order = new Order();
            // Goes through the property setter. A new order's key starts at 0, so CreateOrder(0)
            // fails the setter's inequality check and raises no change notification.
            order.OrderID = orderID;

            return order;
        }

        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = true, IsNullable = false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public int OrderID
        {
            get { return _OrderID; }
            set
            {
                // Assigning the same key again to an attached order is then a no-op rather than a
                // key change, which the state manager refuses for a tracked entity.
                if (_OrderID != value)
                {
                    ReportPropertyChanging("OrderID");
                    _OrderID = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                    ReportPropertyChanged("OrderID");
                }
            }
        }
        private int _OrderID;
        #endregion

        #region Primitive Properties

        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty = false, IsNullable = true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public Nullable<global::System.DateTime> OrderDate
        {
            get { return _OrderDate; }
            set
            {
                // Unlike OrderID, there is no equality check. Assigning the same date still raises
                // both notifications.
                ReportPropertyChanging("OrderDate");
                _OrderDate = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("OrderDate");
            }
        }
        private Nullable<global::System.DateTime> _OrderDate;
        #endregion

        #region Navigation Properties

        /// <summary>
        /// XmlIgnore and SoapIgnore stop the XML and SOAP serializers from following the link to
        /// the customer. DataMember keeps it in data-contract serialization, which IsReference on
        /// the class lets handle shared references.
        /// </summary>
        [XmlIgnore]
        [SoapIgnore]
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("NorthwindModel", "FK_Orders_Customers", "Customers")]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public Customer Customer
        {
            get
            {
                // Reads Value from the same EntityReference that CustomerReference returns. It is
                // null when no customer is related or the reference has not been loaded.
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<Customer>("NorthwindModel.FK_Orders_Customers", "Customers").Value;
            }
            // Assigning through the reference sets the relationship; assigning null removes it.
            set
            {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<Customer>("NorthwindModel.FK_Orders_Customers", "Customers").Value = value;
            }
        }

        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Data.Objects.DataClasses.EntityReference<Customer> CustomerReference
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<Customer>("NorthwindModel.FK_Orders_Customers", "Customers");
            }
            set
            {
                // A null assignment is ignored, so the order keeps its current reference.
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<Customer>("NorthwindModel.FK_Orders_Customers", "Customers", value);
                }
            }
        }
        #endregion
    }
}

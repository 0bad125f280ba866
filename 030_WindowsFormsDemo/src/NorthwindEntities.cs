using System.Data.Metadata.Edm;
using System.Data.Objects;
using System.Data.Objects.DataClasses;

// The model's CLR types are mapped by attributes: the assembly names its schema and associations.
[assembly: EdmSchemaAttribute()]
[assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Orders_Customers", "Customers", RelationshipMultiplicity.ZeroOrOne, typeof(WindowsFormsDemo.Customer), "Orders", RelationshipMultiplicity.Many, typeof(WindowsFormsDemo.Order))]

namespace WindowsFormsDemo
{
    /// <summary>
    /// The NorthwindModel entity container: Customers, and Orders for their association.
    /// </summary>
    public partial class NorthwindEntities : ObjectContext
    {
        /// <summary>
        /// EF's schema resources and SQLite's integer keys under Mono (stubs/Ef4OnMono), before the first context.
        /// </summary>
        static NorthwindEntities()
        {
            Ef4OnMono.EfOnMono.Install();
        }

        /// <summary>
        /// Initializes a new NorthwindEntities object using the connection string found in the
        /// 'NorthwindEntities' section of the application configuration file.
        /// </summary>
        public NorthwindEntities() : base("name=NorthwindEntities", "NorthwindEntities")
        {
        }

        public ObjectSet<Customer> Customers
        {
            get
            {
                if ((_Customers == null))
                {
                    _Customers = base.CreateObjectSet<Customer>("Customers");
                }
                return _Customers;
            }
        }
        private ObjectSet<Customer> _Customers;

        public ObjectSet<Order> Orders
        {
            get
            {
                if ((_Orders == null))
                {
                    _Orders = base.CreateObjectSet<Order>("Orders");
                }
                return _Orders;
            }
        }
        private ObjectSet<Order> _Orders;
    }
}

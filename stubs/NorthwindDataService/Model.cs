// Stand-in for the Northwind data service (NorthwindService.svc): its entity model (namespace
// NorthwindModel: Customers, Orders, Order_Details with their keys and navigations, and the
// GetOrderDetails service operation) and the store that keeps the entities in the Northwind
// SQLite database. Every SQL value goes in as a parameter.
using System;
using System.Collections.Generic;
using System.Data.SQLite;
using System.Globalization;
using System.Linq;
using Microsoft.Data.Edm;
using Microsoft.Data.Edm.Expressions;
using Microsoft.Data.Edm.Library;
using Microsoft.Data.Edm.Library.Expressions;
using Microsoft.Data.OData;

namespace NorthwindDataService
{
    /// <summary>A navigation property and the foreign-key column that carries it.</summary>
    class Nav
    {
        public string Source, Name, Target, Fk;
        public bool FkOnSource;
    }

    static class NorthwindModel
    {
        public static readonly EdmModel Model = new EdmModel();
        public static readonly Dictionary<string, string> Tables = new Dictionary<string, string>
        {
            { "Customers", "Customers" }, { "Orders", "Orders" }, { "Order_Details", "Order Details" }
        };
        /// <summary>Sets whose key the database numbers (INTEGER PRIMARY KEY).</summary>
        public static readonly HashSet<string> Numbered = new HashSet<string> { "Orders" };
        public static readonly List<Nav> Navs = new List<Nav>
        {
            new Nav { Source = "Customers", Name = "Orders", Target = "Orders", Fk = "CustomerID" },
            new Nav { Source = "Orders", Name = "Customer", Target = "Customers", Fk = "CustomerID", FkOnSource = true },
            new Nav { Source = "Orders", Name = "Order_Details", Target = "Order_Details", Fk = "OrderID" },
            new Nav { Source = "Order_Details", Name = "Order", Target = "Orders", Fk = "OrderID", FkOnSource = true },
        };
        public static EdmEntityContainer Container;

        static NorthwindModel()
        {
            // Strings here carry no MaxLength or FixedLength facets, and Freight and UnitPrice
            // carry no precision or scale. An Entity Framework model of Northwind's SQL Server
            // tables does give these, for example CustomerID as five fixed characters and money
            // columns as decimal(19,4). So the metadata built from this model states no such
            // limits.
            var customer = Type("Customer", "CustomerID", "CustomerID String!,CompanyName String!,ContactName,ContactTitle,Address,City,Region,PostalCode,Country,Phone,Fax");
            var order = Type("Order", "OrderID", "OrderID Int32!,CustomerID,EmployeeID Int32,OrderDate DateTime,RequiredDate DateTime,ShippedDate DateTime,ShipVia Int32,Freight Decimal,ShipName,ShipAddress,ShipCity,ShipRegion,ShipPostalCode,ShipCountry");
            var detail = Type("Order_Detail", "OrderID,ProductID", "OrderID Int32!,ProductID Int32!,UnitPrice Decimal!,Quantity Int16!,Discount Single!");
            var orders = customer.AddBidirectionalNavigation(
                new EdmNavigationPropertyInfo { Name = "Orders", Target = order, TargetMultiplicity = EdmMultiplicity.Many },
                new EdmNavigationPropertyInfo { Name = "Customer", Target = customer, TargetMultiplicity = EdmMultiplicity.ZeroOrOne });
            var details = order.AddBidirectionalNavigation(
                new EdmNavigationPropertyInfo { Name = "Order_Details", Target = detail, TargetMultiplicity = EdmMultiplicity.Many },
                new EdmNavigationPropertyInfo { Name = "Order", Target = order, TargetMultiplicity = EdmMultiplicity.One });

            Container = new EdmEntityContainer("NorthwindModel", "NorthwindEntities");
            var customers = Container.AddEntitySet("Customers", customer);
            var orderSet = Container.AddEntitySet("Orders", order);
            var detailSet = Container.AddEntitySet("Order_Details", detail);
            customers.AddNavigationTarget(orders, orderSet);
            orderSet.AddNavigationTarget(orders.Partner, customers);
            orderSet.AddNavigationTarget(details, detailSet);
            detailSet.AddNavigationTarget(details.Partner, orderSet);
            var op = Container.AddFunctionImport("GetOrderDetails",
                EdmCoreModel.GetCollection(new EdmEntityTypeReference(detail, false)), new EdmEntitySetReferenceExpression(detailSet));
            op.AddParameter("OrderID", EdmCoreModel.Instance.GetInt32(false));
            Model.SetHttpMethod(op, "GET");
            Model.AddElement(Container);
            Model.SetIsDefaultEntityContainer(Container, true);
        }

        /// <summary>Declares an entity type from "Name Type!" items (String when no type, ! when not nullable).</summary>
        static EdmEntityType Type(string name, string keys, string properties)
        {
            var type = new EdmEntityType("NorthwindModel", name);
            foreach (var item in properties.Split(','))
            {
                var parts = item.Split(' ');
                var kind = parts.Length > 1 ? parts[1].TrimEnd('!') : "String";
                type.AddStructuralProperty(parts[0], (EdmPrimitiveTypeKind)Enum.Parse(typeof(EdmPrimitiveTypeKind), kind), !item.EndsWith("!"));
            }
            type.AddKeys(keys.Split(',').Select(k => (IEdmStructuralProperty)type.FindProperty(k)));
            Model.AddElement(type);
            return type;
        }

        public static IEdmEntitySet Set(string name) { return Container.FindEntitySet(name); }

        public static Nav FindNav(string source, string name)
        {
            return Navs.First(n => n.Source == source && n.Name == name);
        }
    }

    /// <summary>The entities, kept in the SQLite database.</summary>
    class Store
    {
        readonly SQLiteConnection connection;

        public Store(string path)
        {
            connection = new SQLiteConnection("Data Source=" + path + ";FailIfMissing=True;Foreign Keys=True");
            connection.Open();
        }

        public SQLiteTransaction Begin() { return connection.BeginTransaction(); }

        static string Table(string set) { return "[" + NorthwindModel.Tables[set] + "]"; }

        static IEnumerable<IEdmStructuralProperty> Properties(string set)
        {
            return NorthwindModel.Set(set).ElementType.StructuralProperties();
        }

        SQLiteCommand Command(string sql, IList<object> values)
        {
            var command = new SQLiteCommand(sql, connection);
            for (int i = 0; i < values.Count; i++)
                command.Parameters.AddWithValue("@p" + i, values[i] ?? DBNull.Value);
            return command;
        }

        /// <summary>Adds "[column] = @pN" for each key value to the parameters and returns them joined by AND.</summary>
        public static string Match(IEnumerable<KeyValuePair<string, object>> key, IList<object> values)
        {
            return string.Join(" AND ", key.Select(k => { values.Add(k.Value); return "[" + k.Key + "] = @p" + (values.Count - 1); }));
        }

        /// <summary>Rows of a set as property values typed by the model; where may be null.</summary>
        public List<Dictionary<string, object>> Select(string set, string where, IList<object> values, int? top = null)
        {
            var props = Properties(set).ToList();
            var sql = "SELECT " + string.Join(", ", props.Select(p => "[" + p.Name + "]")) + " FROM " + Table(set)
                + (where == null ? "" : " WHERE " + where) + (top.HasValue ? " LIMIT " + top.Value : "");
            var rows = new List<Dictionary<string, object>>();
            using (var command = Command(sql, values))
            using (var reader = command.ExecuteReader())
                while (reader.Read())
                    rows.Add(props.ToDictionary(p => p.Name, p => ToClr(reader.GetValue(reader.GetOrdinal(p.Name)), p.Type)));
            return rows;
        }

        static object ToClr(object value, IEdmTypeReference type)
        {
            if (value == null || value is DBNull) return null;
            var inv = CultureInfo.InvariantCulture;
            switch (type.AsPrimitive().PrimitiveKind())
            {
                case EdmPrimitiveTypeKind.Int32: return Convert.ToInt32(value, inv);
                case EdmPrimitiveTypeKind.Int16: return Convert.ToInt16(value, inv);
                case EdmPrimitiveTypeKind.Decimal: return Convert.ToDecimal(value, inv);
                case EdmPrimitiveTypeKind.Single: return Convert.ToSingle(value, inv);
                case EdmPrimitiveTypeKind.DateTime: return value is DateTime ? value : DateTime.Parse(value.ToString(), inv);
                default: return Convert.ToString(value, inv);
            }
        }

        /// <summary>Inserts an entity and returns its key (a numbered key comes from the database).</summary>
        public List<KeyValuePair<string, object>> Insert(string set, IDictionary<string, object> entity)
        {
            var keys = NorthwindModel.Set(set).ElementType.Key().Select(k => k.Name).ToList();
            var numbered = NorthwindModel.Numbered.Contains(set);
            var columns = entity.Keys.Where(c => !(numbered && keys.Contains(c))).ToList();
            var values = columns.Select(c => entity[c]).ToList();
            var sql = "INSERT INTO " + Table(set) + " (" + string.Join(", ", columns.Select(c => "[" + c + "]"))
                + ") VALUES (" + string.Join(", ", columns.Select((c, i) => "@p" + i)) + ")";
            using (var command = Command(sql, values))
                command.ExecuteNonQuery();
            if (numbered)
                return new List<KeyValuePair<string, object>> { new KeyValuePair<string, object>(keys[0], (int)connection.LastInsertRowId) };
            return keys.Select(k => new KeyValuePair<string, object>(k, entity[k])).ToList();
        }

        /// <summary>Sets the given columns of the entity with this key; false when there is none.</summary>
        public bool Update(string set, IEnumerable<KeyValuePair<string, object>> key, IDictionary<string, object> changes)
        {
            var keyNames = key.Select(k => k.Key).ToList();
            var columns = changes.Keys.Where(c => !keyNames.Contains(c)).ToList();
            var values = columns.Select(c => changes[c]).ToList();
            if (columns.Count == 0) return Select(set, Match(key, values), values).Count > 0;
            var sql = "UPDATE " + Table(set) + " SET " + string.Join(", ", columns.Select((c, i) => "[" + c + "] = @p" + i))
                + " WHERE " + Match(key, values);
            using (var command = Command(sql, values))
                return command.ExecuteNonQuery() > 0;
        }

        public bool Delete(string set, IEnumerable<KeyValuePair<string, object>> key)
        {
            var values = new List<object>();
            using (var command = Command("DELETE FROM " + Table(set) + " WHERE " + Match(key, values), values))
                return command.ExecuteNonQuery() > 0;
        }
    }
}

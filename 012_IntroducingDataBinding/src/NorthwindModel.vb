Imports System.Data.Metadata.Edm
Imports System.Data.Objects.DataClasses

' The model's CLR types are mapped by attributes: the assembly names its schema and associations.
<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Products_Categories", "Categories", RelationshipMultiplicity.ZeroOrOne, GetType(Category), "Products", RelationshipMultiplicity.Many, GetType(Product), True)>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Orders_Customers", "Customers", RelationshipMultiplicity.ZeroOrOne, GetType(Customer), "Orders", RelationshipMultiplicity.Many, GetType(Order), True)>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Order_Details_Orders", "Orders", RelationshipMultiplicity.One, GetType(Order), "Order_Details", RelationshipMultiplicity.Many, GetType(Order_Detail), True)>
<Assembly: EdmRelationshipAttribute("NorthwindModel", "FK_Order_Details_Products", "Products", RelationshipMultiplicity.One, GetType(Product), "Order_Details", RelationshipMultiplicity.Many, GetType(Order_Detail), True)>

Partial Class NorthwindEntities
    ' EF's schema resources and SQLite's integer keys under Mono (stubs/Ef4OnMono), before the first context.
    Shared Sub New()
        Ef4OnMono.EfOnMono.Install()
    End Sub
End Class

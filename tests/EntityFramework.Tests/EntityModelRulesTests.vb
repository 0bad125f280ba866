Imports System.ComponentModel
Imports System.Data
Imports Microsoft.VisualStudio.TestTools.UnitTesting
Imports Northwind = EntityFramework

<TestClass>
Public Class EntityModelRulesTests

    <TestMethod>
    Public Sub NonNullableProperties_RejectNothing_NullableOnesAcceptIt()
        Dim category = Northwind.Category.CreateCategory(1, "Beverages")
        ' The setter throws before the field changes, so the name stays Beverages.
        Assert.ThrowsExactly(Of ConstraintException)(Sub() category.CategoryName = Nothing)
        Assert.AreEqual("Beverages", category.CategoryName)
        ' Description is nullable, so it accepts Nothing.
        category.Description = Nothing
        Assert.IsNull(category.Description)

        Dim product = Northwind.Product.CreateProduct(1, "Chai", False)
        Assert.ThrowsExactly(Of ConstraintException)(Sub() product.ProductName = Nothing)
    End Sub

    <TestMethod>
    Public Sub KeySetter_ReportsNoChangeForTheSameValue_OtherSettersAlwaysReport()
        Dim category = Northwind.Category.CreateCategory(1, "Beverages")
        Dim changed As New List(Of String)
        AddHandler category.PropertyChanged, Sub(sender As Object, e As PropertyChangedEventArgs) changed.Add(e.PropertyName)

        ' Assigning the same key raises no event; a different key, and the same name, each raise
        ' one, in call order.
        category.CategoryID = 1
        Assert.AreEqual(0, changed.Count)
        category.CategoryID = 2
        category.CategoryName = "Beverages"
        CollectionAssert.AreEqual({"CategoryID", "CategoryName"}, changed)
    End Sub

    <TestMethod>
    Public Sub Context_AddsAndSavesAnEntity()
        RequireSQLite()
        Dim databaseFile = CopyOfDatabase()
        Dim connection = EntityConnectionString("Northwind", databaseFile)
        Try
            Using context As New Northwind.NorthwindEntities(connection)
                Dim seafood = Northwind.Category.CreateCategory(8, "Seafood")
                seafood.Products.Add(Northwind.Product.CreateProduct(10, "Ikura", False))
                ' Adding the category also adds the product in its collection, so both are Added
                ' before SaveChanges.
                context.AddToCategories(seafood)
                Assert.AreEqual(EntityState.Added, seafood.EntityState)
                ' A product being added may not be marked discontinued; an existing one may.
                Assert.ThrowsExactly(Of ArgumentException)(Sub() seafood.Products.Single().Discontinued = True)
                ' Product 1 is loaded from the database rather than being added, so its setter
                ' accepts the change and SaveChanges writes it.
                context.Products.Single(Function(p) p.ProductID = 1).Discontinued = True
                context.SaveChanges()
                ' After a successful save, the added entities become Unchanged.
                Assert.AreEqual(EntityState.Unchanged, seafood.EntityState)
            End Using
            Using context As New Northwind.NorthwindEntities(connection)
                ' A fresh context reads what was stored, not the first context's tracked objects.
                Dim saved = context.Categories.Include("Products").Single(Function(c) c.CategoryID = 8)
                Assert.AreEqual("Seafood", saved.CategoryName)
                Assert.AreEqual("Ikura", saved.Products.Single().ProductName)
                Assert.IsTrue(context.Products.Single(Function(p) p.ProductID = 1).Discontinued)
            End Using
        Finally
            IO.File.Delete(databaseFile)
        End Try
    End Sub

End Class

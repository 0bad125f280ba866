Imports EntityFramework

' Lists the Northwind categories with their products, then the ten most expensive products.
Module Program
    Sub Main()
        Using northwind As New NorthwindEntities()
            ' Include("Products") loads each category's products with the category query, so the
            ' inner loop reads them from memory; categories and products both print in name order.
            For Each category In northwind.Categories.Include("Products").OrderBy(Function(c) c.CategoryName)
                Console.WriteLine(category.CategoryName)
                For Each product In category.Products.OrderBy(Function(p) p.ProductName)
                    Console.WriteLine("    " & product.ProductName)
                Next
            Next
            Console.WriteLine()
            Console.WriteLine("Ten most expensive products:")
            ' Each name that TenMostExpensiveProducts yields is printed with the same four-space
            ' indent as the product lines above.
            For Each productName In northwind.TenMostExpensiveProducts()
                Console.WriteLine("    " & productName)
            Next
        End Using
    End Sub
End Module

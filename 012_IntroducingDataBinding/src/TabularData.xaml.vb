' Loads all customers together with their orders from the Northwind context when the window opens,
' and binds them through the CustomersViewSource resource.
Imports System.Data.Objects
Imports System.Windows

''' <summary>
''' Interaction logic for TabularData.xaml
''' </summary>
Public Class TabularData
    Private Function GetCustomersQuery(NorthwindEntities As NorthwindEntities) As ObjectQuery(Of Customer)
        Dim Query As ObjectQuery(Of Customer) = NorthwindEntities.Customers
        ' Include returns a new query that also loads each customer's Orders in the same round
        ' trip, so the result must be reassigned to Query.
        Query = Query.Include("Orders")
        Return Query
    End Function

    Private Sub Window_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded
        Dim NorthwindEntities As NorthwindEntities = New NorthwindEntities()
        Dim CustomersViewSource As System.Windows.Data.CollectionViewSource =
        CType(Me.FindResource("CustomersViewSource"),
        System.Windows.Data.CollectionViewSource)
        Dim Query As ObjectQuery(Of Customer) = GetCustomersQuery(NorthwindEntities)
        ' AppendOnly adds only entities not yet tracked by the context and leaves already tracked
        ' ones unchanged.
        CustomersViewSource.Source = Query.Execute(MergeOption.AppendOnly)
    End Sub

End Class

Imports System.Data.Services.Client
Imports System.Windows
Imports System.Windows.Data
Imports NorthwindClient2.NorthwindServiceReference
Imports NorthwindClient2.NorthwindServiceReference.NorthwindModel

Partial Public Class MainWindow
    Inherits System.Windows.Window

    Private CustomersViewSource As CollectionViewSource
    Private CustomerOrdersViewSource As CollectionViewSource

    ' Declare an instance of the Northwind data service.
    Private northwind As NorthwindEntities

    ' Declare a new query to use when retreiving data from the data service.
    Private customersQuery As DataServiceQuery(Of Customer)

    Private Sub Window_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        ' Load data by running a query.
        CustomersViewSource = _
               CType(Me.FindResource("CustomersViewSource"), CollectionViewSource)
        CustomerOrdersViewSource = _
               CType(Me.FindResource("CustomerOrdersViewSource"), CollectionViewSource)

        Try
            ' Expanding Orders fetches each customer's orders in the same request, so the orders
            ' view bound to the Orders path has rows to show.
            customersQuery = northwind.Customers.Expand("Orders")
            ' Loading into a DataServiceCollection runs the query synchronously on the UI thread and has
            ' the context track the customers and their orders, so Add, Delete and edits reach Save.
            CustomersViewSource.Source = New DataServiceCollection(Of Customer)(customersQuery)
        Catch ex As DataServiceQueryException
            ' Handle the error that the service returns as appropriate for your application.
            MessageBox.Show("The server returned the following error:" _
                            + ex.InnerException.Message())
        Catch ex As Exception
            ' Handle the connection error as appropriate for your application.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loaded fires after the constructor, so the context exists before the load queries it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Instantiate the proxy to the Northwind data service.
        northwind = New NorthwindEntities(New Uri("http://localhost:1443/NorthwindService.svc"))
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles SaveButton.Click
        Try
            ' Batch sends every pending change in one HTTP request instead of one request per
            ' change.
            northwind.SaveChanges(SaveChangesOptions.Batch)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles AddButton.Click
        Dim view As ListCollectionView = CType(CustomerOrdersViewSource.View, ListCollectionView)
        view.AddNew()
        ' CommitNew ends add mode at once, so the new row behaves as a normal item in the view.
        view.CommitNew()
    End Sub

    Private Sub DelButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles DelButton.Click
        Dim view As ListCollectionView = CType(CustomerOrdersViewSource.View, ListCollectionView)
        ' CurrentPosition is -1 when no order is current; nothing is asked or removed then.
        If view.CurrentPosition > -1 Then
            If MessageBox.Show("Are you sure?", "", MessageBoxButton.YesNo) = MessageBoxResult.Yes Then
                view.RemoveAt(view.CurrentPosition)
            End If
        End If
    End Sub

    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles NextButton.Click
        ' Moving stops at the last order rather than past the list.
        If CustomerOrdersViewSource.View.CurrentPosition < CType(CustomerOrdersViewSource.View, CollectionView).Count - 1 Then
            CustomerOrdersViewSource.View.MoveCurrentToNext()
        End If
    End Sub

    Private Sub PrevButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles PrevButton.Click
        ' Position 0 is the first order, so moving back stops there rather than before the list.
        If CustomerOrdersViewSource.View.CurrentPosition > 0 Then
            CustomerOrdersViewSource.View.MoveCurrentToPrevious()
        End If
    End Sub

    Private Sub DetailsButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles DetailsButton.Click
        Dim currentOrder As Order = CType(CustomerOrdersViewSource.View.CurrentItem, Order)
        If currentOrder IsNot Nothing Then
            ' GetOrderDetails is a service operation; the relative URI is resolved against the
            ' context's base address.
            Dim details = northwind.Execute(Of Order_Detail)(New Uri("GetOrderDetails?OrderID=" & currentOrder.OrderID.ToString(), UriKind.Relative))
            Dim detailsWindow As New ViewDetails(details.AsQueryable())
            detailsWindow.Show()
        End If
    End Sub
End Class

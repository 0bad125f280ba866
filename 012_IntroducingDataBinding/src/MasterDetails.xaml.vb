' Shows customers with their orders in a master–details window and lets the user add, delete, step
' through and save orders. The constructor creates the entity context. Window_Loaded then fetches
' the two CollectionViewSource resources, fills the customers source with one eager query and
' caches both views. The button handlers work on the cached orders view or on the orders source's
' current view. Edits reach the database only when SaveButton_Click calls SaveChanges.
Imports System.Data.Objects
Imports System.Windows
Imports System.Windows.Data

''' <summary>
''' Interaction logic for MasterDetails.xaml
''' </summary>
Partial Public Class MasterDetails
    Inherits Window

    Private northwindContext As NorthwindEntities
    Private CustomersViewSource As CollectionViewSource
    Private CustomersOrdersViewSource As CollectionViewSource
    Private WithEvents CustomerView As BindingListCollectionView
    Private CustomersOrdersView As BindingListCollectionView

    ''' <summary>
    ''' Runs whenever the selected customer changes and re-reads the orders source's View, so Add
    ''' and Delete act on the view it exposes after the change.
    ''' </summary>
    Private Sub CustomerView_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomerView.CurrentChanged
        CustomersOrdersView = CustomersOrdersViewSource.View
    End Sub

    Private Sub Window_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded

        CustomersViewSource = Me.FindResource("CustomersViewSource")
        CustomersOrdersViewSource = Me.FindResource("CustomersOrdersViewSource")

        ' Include loads each customer's orders in the same query, and Execute runs it at once.
        ' AppendOnly keeps entities the context already tracks instead of overwriting them.
        CustomersViewSource.Source = northwindContext.Customers.Include("Orders").Execute(MergeOption.AppendOnly)
        CustomerView = CustomersViewSource.View
        CustomersOrdersView = CustomersOrdersViewSource.View

    End Sub

    Private Function GetCustomersQuery(ByVal NorthwindEntities As NorthwindEntities) As ObjectQuery(Of Customer)
        Dim dbQuery As ObjectQuery(Of Customer) = NorthwindEntities.Customers
        dbQuery = dbQuery.Include("Orders")
        Return dbQuery
    End Function

#Region "CommandButtons"

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Try
            ' On failure the message is shown and the unsaved edits stay in the context, so the
            ' user can retry.
            Me.northwindContext.SaveChanges()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Dim newOrder = CType(CustomersOrdersView.AddNew(), Order)
        CustomersOrdersView.CommitNew()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        ' CurrentPosition is -1 when no order is current, so nothing is removed and no prompt
        ' appears.
        If CustomersOrdersView.CurrentPosition > -1 Then
            Dim result = MessageBox.Show("Are you sure?", "", MessageBoxButton.YesNo)
            If result = MessageBoxResult.Yes Then
                CustomersOrdersView.RemoveAt(CustomersOrdersView.CurrentPosition)
            Else
                Return
            End If
        End If
    End Sub

    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        ' With 3 orders, a move is allowed only from positions 0 and 1, so the current item never
        ' passes the last one.
        If CustomersOrdersViewSource.View.CurrentPosition < CType(CustomersOrdersViewSource.View, CollectionView).Count - 1 Then
            CustomersOrdersViewSource.View.MoveCurrentToNext()
        End If
    End Sub

    Private Sub BackButton_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        If CustomersOrdersViewSource.View.CurrentPosition > 0 Then
            CustomersOrdersViewSource.View.MoveCurrentToPrevious()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The context must exist before Loaded fires, because Window_Loaded queries it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        northwindContext = New NorthwindEntities()

    End Sub

End Class

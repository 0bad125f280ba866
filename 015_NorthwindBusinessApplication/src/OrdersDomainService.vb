Imports System.Data
Imports System.ServiceModel.DomainServices.EntityFramework
Imports System.ServiceModel.DomainServices.Hosting

''' <summary>
''' The Northwind orders for the client's OrdersDomainContext: the query GetOrders, insert, update
''' and delete of an Order, and SaveChanges, which stores those changes.
''' </summary>
<EnableClientAccess()> _
Public Class OrdersDomainService
    Inherits LinqToEntitiesDomainService(Of NorthwindEntities)

    Public Function GetOrders() As IQueryable(Of Order)
        Return Me.ObjectContext.Orders
    End Function

    Public Sub InsertOrder(ByVal order As Order)
        Me.ObjectContext.Orders.AddObject(order)
    End Sub

    Public Sub UpdateOrder(ByVal order As Order)
        If (order.EntityState = EntityState.Detached) Then
            Me.ObjectContext.Orders.Attach(order)
        End If
        Me.ObjectContext.ObjectStateManager.ChangeObjectState(order, EntityState.Modified)
    End Sub

    Public Sub DeleteOrder(ByVal order As Order)
        If (order.EntityState = EntityState.Detached) Then
            Me.ObjectContext.Orders.Attach(order)
        End If
        Me.ObjectContext.Orders.DeleteObject(order)
    End Sub

    Public Sub SaveChanges()
        Me.ObjectContext.SaveChanges()
    End Sub

End Class

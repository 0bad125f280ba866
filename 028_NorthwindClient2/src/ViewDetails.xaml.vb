Imports System.Linq
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports NorthwindClient2.NorthwindServiceReference.NorthwindModel


Partial Public Class ViewDetails
    Inherits Window

    ''' <summary>
    ''' Create a new window with order's details
    ''' </summary>
    ''' <param name="source">Order details</param>
    Public Sub New(ByVal source As IQueryable(Of Order_Detail))
        MyBase.New()
        ' Creates DetailsGrid, so it must run before the grid is used.
        Me.InitializeComponent()
        ' ToList runs the query once here; the grid keeps that snapshot.
        Me.DetailsGrid.ItemsSource = source.ToList()
    End Sub

End Class

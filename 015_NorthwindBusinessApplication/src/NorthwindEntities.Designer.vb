Option Strict On
Option Explicit On

Imports System
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses

Public Class NorthwindEntities
    Inherits ObjectContext
#Region "Constructors"

    ''' <summary>
    ''' Initializes a new NorthwindEntities object using the connection string found in the 'NorthwindEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=NorthwindEntities", "NorthwindEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

    ''' <summary>
    ''' Initialize a new NorthwindEntities object.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "NorthwindEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

    ''' <summary>
    ''' Initialize a new NorthwindEntities object.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "NorthwindEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
        OnContextCreated()
    End Sub

#End Region
#Region "Partial Methods"

    Partial Private Sub OnContextCreated()
    End Sub

#End Region
#Region "ObjectSet Properties"

    Public ReadOnly Property Orders() As ObjectSet(Of [Order])
        Get
            If (Me._Orders Is Nothing) Then
                Me._Orders = MyBase.CreateObjectSet(Of [Order])("Orders")
            End If
            Return Me._Orders
        End Get
    End Property
    Private _Orders As ObjectSet(Of [Order])

#End Region
#Region "AddTo Methods"

    ''' <summary>
    ''' Deprecated Method for adding a new object to the Orders EntitySet. Consider using the .Add method of the associated ObjectSet(Of T) property instead.
    ''' </summary>
    Public Sub AddToOrders(ByVal order As [Order])
        MyBase.AddObject("Orders", order)
    End Sub

#End Region
End Class

' Fills a People collection with two Person objects when the window loads, makes it the data
' context of Grid1, appends each later collection change action to LogBox, and reports the item
' count on closing.
Imports System.Collections.Specialized
Imports System.ComponentModel
Partial Public Class MainWindow

    Public Sub New()
        InitializeComponent()
    End Sub
    Dim WithEvents source As People
    Private Sub MainWindow_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        Dim P1 As New Person() With {.FirstName = "Marco", .LastName = "Bianchi", .Age = 32}
        Dim P2 As New Person() With {.FirstName = "Robert", .LastName = "White", .Age = 35}
        ' The initializer adds both people before the field is assigned, so these two additions
        ' are never logged.
        source = New People() From {P1, P2}
        Grid1.DataContext = source
    End Sub

    Private Sub source_CollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs) Handles source.CollectionChanged
        LogBox.Text &= e.Action.ToString & Environment.NewLine
    End Sub

    Private Sub MainWindow_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        MessageBox.Show("The People collection contains " & (DataGrid1.Items.Count - 1) & " items")
    End Sub
End Class

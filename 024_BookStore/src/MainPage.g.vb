Partial Public Class MainPage
    Inherits System.Windows.Controls.UserControl
    
    Friend WithEvents LayoutRoot As System.Windows.Controls.Grid
    
    Friend WithEvents BooksGrid As System.Windows.Controls.DataGrid
    
    Friend WithEvents SaveButton As System.Windows.Controls.Button
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        System.Windows.Application.LoadComponent(Me, New System.Uri("/BookStore;component/MainPage.xaml", System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),System.Windows.Controls.Grid)
        Me.BooksGrid = CType(Me.FindName("BooksGrid"),System.Windows.Controls.DataGrid)
        Me.SaveButton = CType(Me.FindName("SaveButton"),System.Windows.Controls.Button)
    End Sub
End Class

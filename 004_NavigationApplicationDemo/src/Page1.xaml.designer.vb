'''<summary>
'''Page1
'''</summary>
Partial Public Class Page1
    Inherits System.Windows.Controls.Page
    
    '''<summary>
    '''LayoutRoot 控件。
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid

    Private _contentLoaded As Boolean

    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub InitializeComponent()
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = True
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/NavigationApplicationDemo;component/Views/Page1.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"), Global.System.Windows.Controls.Grid)
    End Sub
End Class

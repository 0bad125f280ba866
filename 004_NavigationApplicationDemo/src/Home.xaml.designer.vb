'''<summary>
'''Home
'''</summary>
Partial Public Class Home
    Inherits System.Windows.Controls.Page
    
    '''<summary>
    '''LayoutRoot 控件。
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''PageScrollViewer 控件。
    '''</summary>
    Friend WithEvents PageScrollViewer As Global.System.Windows.Controls.ScrollViewer
    
    '''<summary>
    '''ContentStackPanel 控件。
    '''</summary>
    Friend WithEvents ContentStackPanel As Global.System.Windows.Controls.StackPanel
    
    '''<summary>
    '''HeaderText 控件。
    '''</summary>
    Friend WithEvents HeaderText As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''ContentText 控件。
    '''</summary>
    Friend WithEvents ContentText As Global.System.Windows.Controls.TextBlock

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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/NavigationApplicationDemo;component/Views/Home.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"), Global.System.Windows.Controls.Grid)
        Me.PageScrollViewer = CType(Me.FindName("PageScrollViewer"), Global.System.Windows.Controls.ScrollViewer)
        Me.ContentStackPanel = CType(Me.FindName("ContentStackPanel"), Global.System.Windows.Controls.StackPanel)
        Me.HeaderText = CType(Me.FindName("HeaderText"), Global.System.Windows.Controls.TextBlock)
        Me.ContentText = CType(Me.FindName("ContentText"), Global.System.Windows.Controls.TextBlock)
    End Sub
End Class

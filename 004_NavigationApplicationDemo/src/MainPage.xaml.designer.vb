'''<summary>
'''MainPage
'''</summary>
Partial Public Class MainPage
    Inherits System.Windows.Controls.UserControl
    
    '''<summary>
    '''LayoutRoot 控件。
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''ContentBorder 控件。
    '''</summary>
    Friend WithEvents ContentBorder As Global.System.Windows.Controls.Border
    
    '''<summary>
    '''ContentFrame 控件。
    '''</summary>
    Friend WithEvents ContentFrame As Global.System.Windows.Controls.Frame
    
    '''<summary>
    '''NavigationGrid 控件。
    '''</summary>
    Friend WithEvents NavigationGrid As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''BrandingBorder 控件。
    '''</summary>
    Friend WithEvents BrandingBorder As Global.System.Windows.Controls.Border
    
    '''<summary>
    '''BrandingStackPanel 控件。
    '''</summary>
    Friend WithEvents BrandingStackPanel As Global.System.Windows.Controls.StackPanel
    
    '''<summary>
    '''ApplicationNameTextBlock 控件。
    '''</summary>
    Friend WithEvents ApplicationNameTextBlock As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''LinksBorder 控件。
    '''</summary>
    Friend WithEvents LinksBorder As Global.System.Windows.Controls.Border
    
    '''<summary>
    '''LinksStackPanel 控件。
    '''</summary>
    Friend WithEvents LinksStackPanel As Global.System.Windows.Controls.StackPanel
    
    '''<summary>
    '''CustomLink 控件。
    '''</summary>
    Friend WithEvents CustomLink As Global.System.Windows.Controls.HyperlinkButton
    
    '''<summary>
    '''Link1 控件。
    '''</summary>
    Friend WithEvents Link1 As Global.System.Windows.Controls.HyperlinkButton
    
    '''<summary>
    '''Divider1 控件。
    '''</summary>
    Friend WithEvents Divider1 As Global.System.Windows.Shapes.Rectangle
    
    '''<summary>
    '''Link2 控件。
    '''</summary>
    Friend WithEvents Link2 As Global.System.Windows.Controls.HyperlinkButton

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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/NavigationApplicationDemo;component/MainPage.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"), Global.System.Windows.Controls.Grid)
        Me.ContentBorder = CType(Me.FindName("ContentBorder"), Global.System.Windows.Controls.Border)
        Me.ContentFrame = CType(Me.FindName("ContentFrame"), Global.System.Windows.Controls.Frame)
        Me.NavigationGrid = CType(Me.FindName("NavigationGrid"), Global.System.Windows.Controls.Grid)
        Me.BrandingBorder = CType(Me.FindName("BrandingBorder"), Global.System.Windows.Controls.Border)
        Me.BrandingStackPanel = CType(Me.FindName("BrandingStackPanel"), Global.System.Windows.Controls.StackPanel)
        Me.ApplicationNameTextBlock = CType(Me.FindName("ApplicationNameTextBlock"), Global.System.Windows.Controls.TextBlock)
        Me.LinksBorder = CType(Me.FindName("LinksBorder"), Global.System.Windows.Controls.Border)
        Me.LinksStackPanel = CType(Me.FindName("LinksStackPanel"), Global.System.Windows.Controls.StackPanel)
        Me.CustomLink = CType(Me.FindName("CustomLink"), Global.System.Windows.Controls.HyperlinkButton)
        Me.Link1 = CType(Me.FindName("Link1"), Global.System.Windows.Controls.HyperlinkButton)
        Me.Divider1 = CType(Me.FindName("Divider1"), Global.System.Windows.Shapes.Rectangle)
        Me.Link2 = CType(Me.FindName("Link2"), Global.System.Windows.Controls.HyperlinkButton)
    End Sub
End Class

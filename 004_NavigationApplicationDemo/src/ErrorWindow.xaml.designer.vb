'''<summary>
'''ErrorWindow
'''</summary>
Partial Public Class ErrorWindow
    Inherits System.Windows.Controls.ChildWindow
    
    '''<summary>
    '''LayoutRoot 控件。
    '''</summary>
    Friend WithEvents LayoutRoot As Global.System.Windows.Controls.Grid
    
    '''<summary>
    '''IntroductoryText 控件。
    '''</summary>
    Friend WithEvents IntroductoryText As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''ContentStackPanel 控件。
    '''</summary>
    Friend WithEvents ContentStackPanel As Global.System.Windows.Controls.StackPanel
    
    '''<summary>
    '''LabelText 控件。
    '''</summary>
    Friend WithEvents LabelText As Global.System.Windows.Controls.TextBlock
    
    '''<summary>
    '''ErrorTextBox 控件。
    '''</summary>
    Friend WithEvents ErrorTextBox As Global.System.Windows.Controls.TextBox
    
    '''<summary>
    '''OKButton 控件。
    '''</summary>
    Friend WithEvents OKButton As Global.System.Windows.Controls.Button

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
        Global.System.Windows.Application.LoadComponent(Me, New Global.System.Uri("/NavigationApplicationDemo;component/Views/ErrorWindow.xaml", Global.System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"), Global.System.Windows.Controls.Grid)
        Me.IntroductoryText = CType(Me.FindName("IntroductoryText"), Global.System.Windows.Controls.TextBlock)
        Me.ContentStackPanel = CType(Me.FindName("ContentStackPanel"), Global.System.Windows.Controls.StackPanel)
        Me.LabelText = CType(Me.FindName("LabelText"), Global.System.Windows.Controls.TextBlock)
        Me.ErrorTextBox = CType(Me.FindName("ErrorTextBox"), Global.System.Windows.Controls.TextBox)
        Me.OKButton = CType(Me.FindName("OKButton"), Global.System.Windows.Controls.Button)
    End Sub
End Class

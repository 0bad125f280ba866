<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AnimatingUIElements
    Inherits System.Windows.Controls.UserControl
    
    Friend WithEvents LayoutRoot As System.Windows.Controls.Grid
    
    Friend WithEvents Image1 As System.Windows.Controls.Image
    
    Friend WithEvents SkewImage As System.Windows.Media.SkewTransform
    
    Friend WithEvents ScaleImage As System.Windows.Media.ScaleTransform
    
    Friend WithEvents ImageStoryBoard As System.Windows.Media.Animation.Storyboard
    
    Friend WithEvents RotateText As System.Windows.Media.RotateTransform
    
    Friend WithEvents SkewText As System.Windows.Media.SkewTransform
    
    Friend WithEvents TextAnimation As System.Windows.Media.Animation.Storyboard
    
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
        System.Windows.Application.LoadComponent(Me, New System.Uri("/SilverlightApplication1;component/AnimatingUIElements.xaml", System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),System.Windows.Controls.Grid)
        Me.Image1 = CType(Me.FindName("Image1"),System.Windows.Controls.Image)
        Me.SkewImage = CType(Me.FindName("SkewImage"),System.Windows.Media.SkewTransform)
        Me.ScaleImage = CType(Me.FindName("ScaleImage"),System.Windows.Media.ScaleTransform)
        Me.ImageStoryBoard = CType(Me.FindName("ImageStoryBoard"),System.Windows.Media.Animation.Storyboard)
        Me.RotateText = CType(Me.FindName("RotateText"),System.Windows.Media.RotateTransform)
        Me.SkewText = CType(Me.FindName("SkewText"),System.Windows.Media.SkewTransform)
        Me.TextAnimation = CType(Me.FindName("TextAnimation"),System.Windows.Media.Animation.Storyboard)
    End Sub
End Class

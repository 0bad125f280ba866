<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MediaPlayerControl
    Inherits System.Windows.Controls.UserControl
    
    Friend WithEvents LayoutRoot As System.Windows.Controls.Grid
    
    Friend WithEvents Media1 As System.Windows.Controls.MediaElement
    
    Friend WithEvents PlayButton As System.Windows.Controls.Button
    
    Friend WithEvents PauseButton As System.Windows.Controls.Button
    
    Friend WithEvents StopButton As System.Windows.Controls.Button
    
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
        System.Windows.Application.LoadComponent(Me, New System.Uri("/SilverlightApplication1;component/MediaPlayerControl.xaml", System.UriKind.Relative))
        Me.LayoutRoot = CType(Me.FindName("LayoutRoot"),System.Windows.Controls.Grid)
        Me.Media1 = CType(Me.FindName("Media1"),System.Windows.Controls.MediaElement)
        Me.PlayButton = CType(Me.FindName("PlayButton"),System.Windows.Controls.Button)
        Me.PauseButton = CType(Me.FindName("PauseButton"),System.Windows.Controls.Button)
        Me.StopButton = CType(Me.FindName("StopButton"),System.Windows.Controls.Button)
    End Sub
End Class

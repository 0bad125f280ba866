''' <summary>
''' Interaction logic for Application.xaml
''' </summary>
Partial Public Class Application

    Friend ReadOnly Property Info As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        <DebuggerHidden()>
        Get
            ' Builds a new AssemblyInfo on every read, describing the assembly running this code.
            Return New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(System.Reflection.Assembly.GetExecutingAssembly())
        End Get
    End Property

    ''' <summary>
    ''' Opens the window the first command-line argument names (MainWindow, MasterDetails or
    ''' TabularData); without an argument, the StartupUri of Application.xaml.
    ''' </summary>
    Private Sub Application_Startup(ByVal sender As Object, ByVal e As StartupEventArgs) Handles Me.Startup
        If e.Args.Length > 0 Then
            Me.StartupUri = New Uri(e.Args(0) & ".xaml", UriKind.Relative)
        End If
    End Sub

End Class

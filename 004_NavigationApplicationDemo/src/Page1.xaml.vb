Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Navigation

Partial Public Class Page1
    Inherits Page

    ''' <summary>
    ''' Page shown in the content frame; this loads Page1.xaml and its named elements.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    ' Executes when the user navigates to this page.
    Protected Overrides Sub OnNavigatedTo(ByVal e As NavigationEventArgs)


    End Sub

End Class

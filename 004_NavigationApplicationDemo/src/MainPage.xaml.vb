Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Navigation

Partial Public Class MainPage
    Inherits UserControl

    Public Sub New()
        InitializeComponent()

    End Sub

    ' Executes when the user navigates to this page.
    Private Sub ContentFrame_Navigated(ByVal sender As Object, ByVal e As NavigationEventArgs) Handles ContentFrame.Navigated
        ' Update the selected state of the toggle buttons according to the content frame's current URI
        Dim currentLink As System.Windows.Controls.HyperlinkButton
        For Each child As UIElement In LinksStackPanel.Children
            currentLink = TryCast(child, System.Windows.Controls.HyperlinkButton)


            ' Children that are not hyperlinks, such as Divider1, and links without a
            ' NavigateUri keep their current state.
            If currentLink IsNot Nothing AndAlso currentLink.NavigateUri IsNot Nothing Then
                ' Only the link whose NavigateUri equals the navigated URI becomes
                ' "ActiveLink"; every other link is reset.
                If currentLink.NavigateUri = e.Uri Then
                    ' The state names must match states defined for the links in the XAML, or
                    ' nothing changes.
                    VisualStateManager.GoToState(currentLink, "ActiveLink", True)
                Else
                    VisualStateManager.GoToState(currentLink, "InactiveLink", True)
                End If
            End If

        Next child
    End Sub


    ' Executes when the user navigates to a page that does not exist.
    Private Sub ContentFrame_NavigationFailed(ByVal sender As Object, ByVal e As NavigationFailedEventArgs) Handles ContentFrame.NavigationFailed
        ' Handling the failure stops it from surfacing as an unhandled exception; the dialog
        ' names the missing URI instead.
        e.Handled = True
        Dim errorWindow As ChildWindow = New ErrorWindow(e.Uri)
        errorWindow.Show()
    End Sub

End Class

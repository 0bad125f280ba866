' Clears the filter text box only when the page first loads.
Public Partial Class Orders
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On postbacks, the user's typed filter text is kept.
        If Not Page.IsPostBack Then
            FilterTextBox.Text = ""
        End If
    End Sub

End Class

' Code-behind for the default page; its load handler does nothing.
Namespace Web
Public Class [Default]
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class
End Namespace

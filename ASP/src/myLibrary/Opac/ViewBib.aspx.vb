' Code-behind for the view-title page: an empty Load handler on a plain Page that declares session
' access.
Partial Class myLibrary_Opac_ViewBib
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

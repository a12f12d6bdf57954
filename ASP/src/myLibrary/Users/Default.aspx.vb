' Page whose Page_Load is empty, so it adds no logic beyond BasePage.
Partial Class myLibrary_Users_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

' Teacher landing page with an empty load handler and no server-side behaviour.
Imports VelveRia.Classes.Utilities

Public Class myTeacher_Default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

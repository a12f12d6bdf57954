' Session-enabled BasePage page whose empty Page_Load runs no page-specific code on load.
Imports VelveRia.Classes.Utilities
Imports System.Web.SessionState

Partial Public Class myTeacher_Schedule_Default
    Inherits BasePage
    Implements IRequiresSessionState
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

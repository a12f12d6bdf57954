' Session-enabled page whose load handler is empty, so no per-request logic runs here.
Imports System.Web.SessionState

Partial Public Class iUserLog_iUsers_unknown
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class

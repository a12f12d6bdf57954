' Each page load asks AuthCheck.CheckStatus whether the session's user may use a fixed application
' name, and redirects to the site's default page if not.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Partial Class iAdmin_Admin
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object,
                            ByVal e As System.EventArgs)
        ' This is Nothing when no username is in session, and throws if the stored value is not a
        ' String.
        Dim sUsername As String = DirectCast(Session("username"), String)
        Dim sAppID As String = "velveRia"

        Dim o As New AuthCheck.CheckStatus
        o.AppName = sAppID
        o.User = sUsername

        If Not o.isUserAllowed Then
            Response.Redirect("~/Default.aspx")
        End If
    End Sub 'Page_Load

End Class

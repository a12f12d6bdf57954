' On first load only, not on postbacks, stores the referring URL in session key "Prev" and in the
' hidden field hdnPrevPage.
Imports System.Web.SessionState

Partial Public Class myUsers_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.Page.IsPostBack = False Then
            getPrevious()
        End If
    End Sub
    Private Sub getPrevious()
        ' Direct visits have no referrer, so both stored values then stay unchanged.
        If Request.UrlReferrer IsNot Nothing Then
            Session("Prev") = Request.UrlReferrer.ToString
            hdnPrevPage.Value = Request.UrlReferrer.ToString
        End If
    End Sub
    Private Function stayHere() As Boolean
        ' True unless a "Bac" query-string parameter is present, whatever its value.
        Return IIf(Request.QueryString("Bac") Is Nothing, True, False)
    End Function
End Class

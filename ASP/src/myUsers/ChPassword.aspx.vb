' Handles the buttons of the password change page. Change reads the current and new passwords from
' the ChangePassword control's template by ID, passes them with the current user name to
' SysUsers.ChangePassword, and redirects to the login page when that returns True. Cancel returns
' to the URL stored in Session("Prev").
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Security

Partial Class myUsers_ChPassword
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub ChangePasswordPushButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sUser As String
        Dim cur As TextBox
        Dim pas As TextBox
        Dim oldPas As String
        Dim newPas As String
        Dim dt As SysUsers
        Dim ok As Boolean

        sUser = (New GetUser).GetCurrent
        ' FindControl searches only the template container, so these IDs must match the text box
        ' IDs in the page markup; a missing ID yields Nothing, and reading Text then throws.
        cur = CType(Me.changeUserPass.ChangePasswordTemplateContainer.FindControl("CurrentPassword"), TextBox)
        pas = CType(Me.changeUserPass.ChangePasswordTemplateContainer.FindControl("NewPassword"), TextBox)
        oldPas = cur.Text
        newPas = pas.Text

        dt = New SysUsers
        ok = dt.ChangePassword(sUser, oldPas, newPas)

        If ok = True Then
            Response.Redirect("~/iUserLog/iLogin.aspx")
        End If
    End Sub

    Protected Sub CancelPushButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strPrev As String
        ' Without a stored return URL the click does nothing and the page stays.
        If Me.Session("Prev") Is Nothing Then Return
        strPrev = Me.Session("Prev").ToString
        Response.Redirect(strPrev)

    End Sub

    Protected Sub changeUserPass_ChangedPassword(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class

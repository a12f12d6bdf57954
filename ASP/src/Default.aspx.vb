Imports VelveRia.Classes

''' <summary>
''' The start of sign-in: takes the user name into Session("username") and goes on to the password
''' page, which reads it there. Sign-out and the password page send visitors here.
''' </summary>
Partial Public Class _Default
    Inherits Utilities.BasePage

    Protected UserNameLabel As Label
    Protected UserName As TextBox
    Protected UserNameRequired As RequiredFieldValidator
    Protected btnNext As Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        'a visitor who already holds the ticket goes on to the page that sends each profile to its module
        If User.Identity.IsAuthenticated Then Response.Redirect(System.Web.Security.FormsAuthentication.DefaultUrl)
        If Not MyBase.IsPostBack Then
            Try
                Dim schoolObj As New Utilities.school(New Utilities.school().getSchoolID())
                Dim lblInst As Label = CType(Master.FindControl("lblInst"), Label)
                lblInst.Text = schoolObj.SchoolName()
            Catch

            End Try
            UserName.Focus()
        End If
    End Sub

    Protected Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs)
        Session("username") = UserName.Text.Trim()
        'the page a visitor was sent here from goes on with him to the password page
        Response.Redirect("~/iUserLog/iLogin.aspx" & Request.Url.Query)
    End Sub
End Class

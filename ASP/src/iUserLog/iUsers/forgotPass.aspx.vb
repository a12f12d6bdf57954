' Runs password recovery in steps: entering a name shows its stored question, and a correct answer
' shows the password. The panels are toggled so one step shows at a time. hdnUserID carries the
' user ID between postbacks, so userName_Click must succeed before SubmitButton_Click can work.
Imports System.Web.Security
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Utilities

Partial Public Class iUserLog_iUsers_forgotPass
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            ' Prefills the name from session on first load only; DirectCast gives Nothing when the
            ' key is absent.
            UserName.Text = DirectCast(Session("username"), String)
            Dim _school As New school("SCH01")
            ' A missing master label is ignored so the page still loads.
            Try
                Dim _label As Label = DirectCast(Master.FindControl("lblInst"), Label)
                _label.Text = _school.SchoolName()
            Catch
            End Try
        End If
    End Sub

    Protected Sub userName_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim _u As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(UserName.Text)
            hdnUserID.Value = _u.UserID
            ltlUserName.Text = _u.UserID
            Question.Text = _u.PasswordQuestion
            pnlUser.Visible = False
            pnlQues.Visible = True
        Catch
            ' Any lookup failure keeps the user on the name step.
            ltlUFailure.Text = "We were unable to access your information. Please try again."
            pnlUser.Visible = True
            pnlQues.Visible = False
        End Try
    End Sub

    Protected Sub SubmitButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim _user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(hdnUserID.Value)
            ' The answer is lowercased first, so "Blue" and "blue" are checked alike.
            Dim inAnswer As String = Answer.Text.ToLower()
            Dim _sysUser As New SysUsers()
            Try
                ltlSucess.Text = "Your Password is: <b>" & Server.HtmlEncode(_sysUser.GetPassword(hdnUserID.Value, inAnswer)) & "</b>"
            Catch memEx As MembershipPasswordException
                ' A rejected answer shows its message where the password would appear.
                ltlSucess.Text = memEx.Message
            Catch ex As Exception
                ltlSucess.Text = ex.Message
            End Try
            pnlQues.Visible = False
            pnlSuccess.Visible = True
        Catch ex As Exception
            Alert.Show(ex.Message)
        End Try

    End Sub

End Class

Imports VelveRia.Classes
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Data.School

Public Class iAdmin_Users_Recover
  Inherits Utilities.BasePage
  Implements System.Web.SessionState.IRequiresSessionState

  Protected txtUserID As System.Web.UI.WebControls.TextBox
  Protected UserIDRequired As System.Web.UI.WebControls.RequiredFieldValidator
  Protected btnFind As System.Web.UI.WebControls.Button
  Protected lblMsg As System.Web.UI.WebControls.Literal
  Protected uPass As System.Web.UI.WebControls.Literal

  Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
    Get
      Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
    End Get
  End Property

  Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
    Get
      Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
    End Get
  End Property

  Protected Sub Page_Load(sender As Object, e As EventArgs)
    If Not IsPostBack Then
      txtUserID.Focus()
    End If
  End Sub

  Protected Sub btnFind_Click(sender As Object, e As EventArgs)
    Dim UserID As String = txtUserID.Text
    Dim u As New SysUsers
    Dim pro As String = u.GetProfile(UserID)
    If pro <> "None" Then
      Dim iadminp As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(UserID)
      Dim un As String = u.pass(iadminp.Password)
      uPass.Text = un
    Else
      lblMsg.Text = "User ID Does Not Exist"
    End If
  End Sub

End Class

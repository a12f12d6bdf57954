Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports VelveRia.Classes
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Logic
Imports AuthCheck

Partial Class iUserLog_iLogin
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not MyBase.IsPostBack Then

            Dim schoolID As String = New Utilities.school().getSchoolID()
            Dim schoolObj As New Utilities.school(schoolID)

            Try
                Dim lblInst As Label = CType(Master.FindControl("lblInst"), Label)
                lblInst.Text = schoolObj.SchoolName()
            Catch

            End Try
            Dim strUserName As String = ""
            strUserName = CStr(Session("username"))
            Session("redirect") = FormsAuthentication.GetRedirectUrl(strUserName, False)
            Select Case strUserName
                Case Nothing, ""
                    'user is being logged in for the first time so proceed normally
                    Response.Redirect("~/Default.aspx")
                Case Else
                    Dim un As TextBox = CType(iLog.FindControl("UserName"), TextBox)
                    Dim ps As TextBox = CType(iLog.FindControl("Password"), TextBox)
                    un.Text = strUserName
                    un.Enabled = False
                    ps.Focus()
            End Select
        End If
    End Sub

    Protected Sub LoginButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim User As String = iLog.UserName
        Dim Pass As String = iLog.Password
        'read in the user name
        Dim userLogin As TextBox = CType(iLog.FindControl("UserName"), TextBox)
        Dim userName As String = userLogin.Text
        Dim userObj As New SysUsers()

        Dim chkObj As New CheckStatus() 'variable that shows if a user is allowed
        chkObj.AppName = "velveRia"
        chkObj.User = userName
        chkObj.Pass = Pass
        Dim _profile As String = userObj.GetProfile(userName)
        If chkObj.isUserAllowed Then
            'check if password has expired before allowing him/her in
            If chkObj.isPassCool Then
                Response.Redirect("~/iAdmin/Default.aspx")

            Else

                Utilities.Alert.Show("invalid User ID or Password")

            End If

        ElseIf Not userObj.ValidateUser(userName, Pass) Then
            'validate user if he/she is not locked out and issue approriate warning

            Dim FT As Literal = CType(iLog.FindControl("FailureText"), Literal)
            Dim errorMessage As String = userObj.getValidateError(userName)
            Dim res As Boolean = userObj.UnlockUser(userName, True)
            If res AndAlso userObj.ValidateUser(userName, Pass) Then
                login(userName, _profile)
            Else
                FT.Text = errorMessage & Environment.NewLine & "<a href='/velveRia/'>Home</a>"
            End If
        Else
            login(userName, _profile)
        End If

    End Sub

    Private Sub login(ByVal userID As String, ByVal profile As String)
        testTrial(profile)
        FormsAuthentication.Initialize()
        Dim roleObj As New VelveRia.Classes.Security.Roles()
        Dim role As String = roleObj.GetRolesForUser(userID)(0)
        Dim userTicket As New FormsAuthenticationTicket(1, userID, DateTime.Now, DateTime.Now.AddMinutes(60), False, role, FormsAuthentication.FormsCookiePath)

        Response.Cookies.Add(New HttpCookie(FormsAuthentication.FormsCookieName, FormsAuthentication.Encrypt(userTicket)))

        'let FormsAuthentication work its magic
        'send the user to the page he was going before he was logged out...
        'or if user is being logged in for the first time then proceed normally
        Dim strRedirect As String = CStr(Session("redirect"))
        If (strRedirect IsNot Nothing) AndAlso (strRedirect <> "") Then
            Response.Redirect(strRedirect)
        Else
            Response.Redirect("Default.aspx")
        End If
    End Sub

    Private Sub testTrial(ByVal profile As String)
        Dim myLic As New Licence()
        If myLic.isTrial() Then
            If Not myLic.allowUse() Then
                Response.Redirect("../About/Trial.aspx")
            End If
        ElseIf myLic.isSubscription() Then
            'if school is subscribed then do not enforce restriction for students
            If profile <> "Students" Then
                If Not myLic.allowUse() Then
                    Response.Redirect("../About/SubOver.aspx")
                End If
            End If
        End If
    End Sub
End Class

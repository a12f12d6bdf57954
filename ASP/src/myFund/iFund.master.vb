Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports VelveRia.Classes
imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Security.Principal
Imports System.Web.Configuration
Imports System.Web.Security
Imports System.Web.HttpServerUtility
Imports System.Web.UI
Imports System.Web.UI.WebControls


Partial Class myFund_iFund
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The dynamically added date label is not rebuilt from view state, so it is added on every load.
        Dim currentTime As New Label
        currentTime.Text = DateTime.Now.ToLongDateString

        phdCurrentTime.Controls.Add(currentTime)

        ' Filled only on first request. The label keeps its text through view state.
        If Not Me.IsPostBack Then

            Dim currentUser As String = New VelveRia.Classes.Utilities.GetUser().GetCurrent
            lblUser.Text = VelveRia.Classes.Data.School.Users.Get(currentUser).UserName

        End If

    End Sub

End Class

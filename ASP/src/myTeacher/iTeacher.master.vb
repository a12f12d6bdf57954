' Master page for teacher pages that shows the current date and the signed-in user's name. The
' date label is rebuilt on each load, while the user name is looked up once and kept across
' postbacks.
Imports VelveRia.Classes.CommonTasks
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports System.Web.UI.WebControls

Public Class MyTeacher_iTeacher
    Inherits System.Web.UI.MasterPage

    Protected Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected phdCurrentTime As System.Web.UI.WebControls.PlaceHolder
    Protected lblUser As System.Web.UI.WebControls.Label
    Protected headContent As System.Web.UI.WebControls.ContentPlaceHolder
    Protected mainContent As System.Web.UI.WebControls.ContentPlaceHolder
    Protected form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected AdminSiteMap As System.Web.UI.WebControls.SiteMapDataSource

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The date label is added in code, so it is added again on every load, postbacks included.
        Dim dt As New Label
        ' The date comes from the server clock and is formatted with the current culture's long
        ' date pattern.
        dt.Text = DateTime.Now.ToLongDateString
        phdCurrentTime.Controls.Add(dt)

        ' Runs on first load only.
        If Not IsPostBack Then
            Dim cLogin As New Utilities.GetUser
            Dim userID As String = cLogin.GetCurrent
            ' The name is set only on first load and relies on the label's view state to keep it
            ' on postbacks.
            lblUser.Text = School.Users.Get(userID).UserName
        End If
    End Sub

End Class

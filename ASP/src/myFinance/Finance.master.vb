' Master page for the finance pages: it puts today's date in the header on every request and shows
' the current user's name on the first load.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Public Class myFinance_Finance
    Inherits System.Web.UI.MasterPage

    Protected Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected phdCurrentTime As PlaceHolder
    Protected lblUser As Label
    Protected headContent As ContentPlaceHolder
    Protected mainContent As ContentPlaceHolder
    Protected form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The date label is added again on each request, including postbacks, because dynamically
        ' added controls are not rebuilt from view state.
        Dim lblDate As Label = New Label()

        lblDate.Text = DateTime.Now.ToLongDateString()
        Me.phdCurrentTime.Controls.Add(lblDate)

        ' The user name is set only once; on postbacks the label keeps it through view state.
        If Not Me.IsPostBack Then
            Dim gu As New Utilities.GetUser
            Dim UserID As String = gu.GetCurrent
            Dim s As School.Users = School.Users.Get(UserID)
            lblUser.Text = s.UserName
        End If
    End Sub
End Class

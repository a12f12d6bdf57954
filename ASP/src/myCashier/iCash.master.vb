Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data

Public Class myCashier_iCash
    Inherits System.Web.UI.MasterPage

    Protected Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected phdCurrentTime As System.Web.UI.WebControls.PlaceHolder
    Protected lblUser As System.Web.UI.WebControls.Label
    Protected headContent As System.Web.UI.WebControls.ContentPlaceHolder
    Protected mainContent As System.Web.UI.WebControls.ContentPlaceHolder
    Protected form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Adds the date label on every request, as a dynamically added control is not recreated on
    ''' postbacks; the rest runs only on the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        '..Current time
        Dim lblCurrentTime As New Label()
        ' Server-local date in the current culture's long date format.
        lblCurrentTime.Text = DateTime.Now.ToLongDateString()
        phdCurrentTime.Controls.Add(lblCurrentTime)
        '..Exit if this is a postback
        If IsPostBack Then Return

        ' Resolves the signed-in user's id, then loads that record for the displayed name.
        Dim us As New GetUser()
        Dim UserId As String = us.GetCurrent
        Dim u As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(UserId)
        '..current user
        lblUser.Text = u.UserName
    End Sub
End Class

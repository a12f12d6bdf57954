' Code-behind for the iHead master. On every request it puts today's long date into the time
' placeholder, and on the first request it shows the logged-in user's name and profile name in the
' header labels.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes


Partial Public Class myHead_iHead
    Inherits System.Web.UI.MasterPage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim phd As New Label
        phd.Text = Date.Now.ToLongDateString
        phdCurrentTime.Controls.Add(phd)
        If Not IsPostBack Then
            'get the current logged in user information and display.
            Dim usr As String = New Utilities.GetUser().GetCurrent
            lblUser.Text = Data.School.Users.Get(usr).UserName
            lblPortal.Text = "velveRia | " + Data.School.Profiles.Get(Data.School.Users.Get(usr).ProfileID).DesiredName
        End If
    End Sub
End Class

' On every request, adds today's date in long format to the header placeholder and shows the
' signed-in user's name, looked up by the current user id.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School

Partial Class myStudent_iPupil
    Inherits System.Web.UI.MasterPage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurrentTime As New Label
        CurrentTime.Text = Date.Now.ToLongDateString()
        Me.phdCurrentTime.Controls.Add(CurrentTime)

        Dim uid As String = (New VelveRia.Classes.Utilities.GetUser).GetCurrent
        Me.lblUser.Text = (VelveRia.Classes.Data.School.Users.Get(uid)).UserName

    End Sub


End Class

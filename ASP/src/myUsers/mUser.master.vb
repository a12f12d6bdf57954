' Master page for the user area that, on every load, shows the server's long date and the current
' user's name.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Public Class myUsers_mUser
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lbl As New Label
        ' Uses the server clock and culture; rebuilt every load, postbacks included.
        lbl.Text = Date.Now.ToLongDateString
        phdCurrentTime.Controls.Add(lbl)
        ' The current user's identifier from GetUser is looked up through Users.Get, and its
        ' UserName is displayed.
        Dim sUser As String = (New GetUser()).GetCurrent
        lblUser.Text = Users.Get(sUser).UserName
    End Sub
End Class

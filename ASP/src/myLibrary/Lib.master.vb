Imports System.Web.UI.WebControls
Imports VelveRia.Classes

Partial Public Class myLibrary_Lib
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim crmTime As New System.Web.UI.WebControls.Label ' This control houses the current time.
        crmTime.Text = DateTime.Now.ToLongDateString() ' Format to Long Date
        Me.phdCurrentTime.Controls.Add(crmTime) ' Push a new Label with the Long Date Format

        ' This runs on every request, postbacks included, so the user label is always reloaded.
        Dim UserId As String = (New Utilities.GetUser).GetCurrent
        Me.lblUser.Text = Data.School.Users.Get(UserId).UserName

    End Sub

End Class

' Master page for the administrator pages: on every request, postbacks included, it shows today's
' date and the current user's name. The protected fields are wired by name to the controls
' declared in the master markup.
Imports VelveRia.Classes.Utilities
Imports System.Web.UI.WebControls

Public Class myAdministrator_iAdmin
    Inherits System.Web.UI.MasterPage

    Protected Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected phdCurrentTime As System.Web.UI.WebControls.PlaceHolder
    Protected lblUser As System.Web.UI.WebControls.Label
    Protected headContent As System.Web.UI.WebControls.ContentPlaceHolder
    Protected mainContent As System.Web.UI.WebControls.ContentPlaceHolder
    Protected form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected AdminSiteMap As System.Web.UI.WebControls.SiteMapDataSource

    ''' <summary>
    ''' Shadows hides the inherited member so that derived code gets the profile already cast to
    ''' DefaultProfile.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Controls added at run time are not kept across postbacks, so the label is created again
        ' on every load.
        Dim tmr As Label = New Label
        tmr.Text = Date.Now.ToLongDateString
        phdCurrentTime.Controls.Add(tmr)

        Dim u As New GetUser
        Dim uid As String = u.GetCurrent
        ' The id from GetCurrent is passed to Users.Get, and the returned record's UserName fills
        ' the header label.
        lblUser.Text = VelveRia.Classes.Data.School.Users.Get(uid).UserName
    End Sub

End Class

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.OleDb

Public Class myRecords_iRecord
    Inherits System.Web.UI.MasterPage

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''phdCurrentTime control.
    '''</summary>
    Protected phdCurrentTime As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''lblUser control.
    '''</summary>
    Protected lblUser As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''headContent control.
    '''</summary>
    Protected headContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''mainContent control.
    '''</summary>
    Protected mainContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''AdminSiteMap control.
    '''</summary>
    Protected AdminSiteMap As Global.System.Web.UI.WebControls.SiteMapDataSource

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return DirectCast(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Runs on every request, postbacks included. The date label is created and added again each
    ''' time rather than restored from view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Declaration of Date Var
        Dim lblDate As New Label

        ' ToLongDateString follows the current thread culture, so the wording and order of the
        ' date change with culture settings.
        lblDate.Text = DateTime.Now.ToLongDateString
        phdCurrentTime.Controls.Add(lblDate)

        ' Display of Current User
        Dim getCurrent As New VelveRia.Classes.Utilities.GetUser
        Dim userID As String = getCurrent.GetCurrent
        ' A Users row must exist for the current user ID, or Get throws.
        Dim user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(userID)
        lblUser.Text = user.UserName
    End Sub
End Class

' On each load, the master page adds a label with today's long date to a placeholder and shows the
' current user's name in the user label. The Profile and ApplicationInstance properties cast the
' request context's objects to typed forms for pages that use this master.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data

Public Class myParent_iParent
    Inherits System.Web.UI.MasterPage

    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    Protected phdCurrentTime As Global.System.Web.UI.WebControls.PlaceHolder

    Protected lblUser As Global.System.Web.UI.WebControls.Label

    Protected headContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    Protected mainContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance,Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        ' A new label is built on every load, postbacks included, so the date appears on each
        ' request.
        Dim lbl As New Label
        lbl.Text = System.DateTime.Now.ToLongDateString()
        phdCurrentTime.Controls.Add(lbl) ' Time

        'Get User Name to Display

        Dim CurrentUser = New GetUser
        ' This string is only the lookup key; the label shows the UserName field of the record
        ' that Users.Get returns for it.
        Dim UserName As String = CurrentUser.GetCurrent
        lblUser.Text = VelveRia.Classes.Data.School.Users.Get(UserName).UserName
    End Sub

    Public Sub New()
    End Sub
End Class

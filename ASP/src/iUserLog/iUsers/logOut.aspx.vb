' Signs the current user out on every load, including postbacks, by passing the session and
' response to Utils.SignOut.
Imports VelveRia.Classes

Partial Public Class iUserLog_iUsers_logOut
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Casts the request context's profile; this throws if the profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Typed access to the running application instance, cast to the global_asax class.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objUtils As New Utilities.Utils
        objUtils.SignOut(Session, Response)
    End Sub
End Class

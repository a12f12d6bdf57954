''' <summary>
''' Exposes the request's profile and application object as typed properties, while its Load handler
''' does nothing, so the page adds no behavior of its own.
''' </summary>
Public Class iAdmin_Errors_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

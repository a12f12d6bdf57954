' Code-behind for the admin home page: it exposes typed Profile and application accessors and has
' an empty load handler.
Imports VelveRia.Classes

Public Class iAdmin_Default
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    ''' <summary>
    ''' Does nothing; the page shows only the fixed markup of its content regions.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

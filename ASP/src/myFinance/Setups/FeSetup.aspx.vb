''' <summary>
''' Web page built on the shared base page, with read-write session state; its load handler does
''' nothing.
''' </summary>
Public Class myFinance_Setups_FeSetup
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

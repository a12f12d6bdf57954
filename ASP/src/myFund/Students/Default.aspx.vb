' Code-behind with an empty Load handler that gets its behaviour from BasePage and declares
' session access.
Partial Class myFund_Students_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

' Code-behind base with an empty load handler; the derived page class builds the content.
Partial Class myAdministrator_Tools_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

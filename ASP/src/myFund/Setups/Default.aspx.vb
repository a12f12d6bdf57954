' Setup landing page; its load handler is empty and it runs no server logic.
Imports VelveRia.Classes.Utilities

Public Class myFund_Setups_Default
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class

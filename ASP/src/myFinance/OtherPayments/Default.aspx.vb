' Page class with an empty load handler, so behaviour comes from BasePage.
Imports VelveRia.Classes.Utilities

Public Class myFinance_OtherPayments_Default
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

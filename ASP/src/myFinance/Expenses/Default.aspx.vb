' Expenses page class derived from BasePage whose load handler does no work.
Partial Public Class myFinance_Expenses_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class

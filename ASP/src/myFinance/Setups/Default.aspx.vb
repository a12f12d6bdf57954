''' <summary>
''' Landing page for setups, built on the shared base page; its load handler does nothing.
''' </summary>
Public Class myFinance_Setups_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
End Class

' Backs the cashier landing page; its load handler is empty, so any page behaviour comes from
' BasePage.
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities
Imports System.Web.UI.WebControls
Imports System.Web

Public Class myCashier_Default
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class

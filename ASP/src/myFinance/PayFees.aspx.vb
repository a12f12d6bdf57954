' Code-behind page with an empty load handler, adding no logic to Page.
Imports VelveRia.Classes.Reports
Imports System.Web.UI.WebControls

Public Class myFinance_PayFees
    Inherits System.Web.UI.Page


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

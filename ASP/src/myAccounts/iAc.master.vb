' Code-behind for a master page; its Page_Load handler runs no code.
Partial Class myAccounts_iAc
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

End Class

' Code-behind for the checkout privilege list page; Page_Load does nothing.
Partial Class myLibrary_Setups_CheckoutPriv_List
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

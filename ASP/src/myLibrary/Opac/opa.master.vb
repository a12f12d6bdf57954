' Master page code-behind for the catalogue pages, with an empty Load handler.
Partial Class myLibrary_Opac_opa
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

' Base class for the generated master page; Page_Load does nothing.
Partial Public Class About_gen
    Inherits System.Web.UI.MasterPage

  Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
   
  End Sub

End Class

' A page whose Page_Load handler is empty, so loading it performs no work.
Partial Public Class Controls_test
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
End Class

Option Strict On
Option Explicit On


Partial Public Class myLibrary_Opac_opa

    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    Protected headContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    Protected mainContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class

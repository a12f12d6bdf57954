Option Strict On
Option Explicit On


Partial Public Class About_gen

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''headContent control.
    '''</summary>
    Protected headContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''mainContent control.
    '''</summary>
    Protected mainContent As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class

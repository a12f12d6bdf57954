Partial Public Class myHead_iHead

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''lblPortal control.
    '''</summary>
    Protected lblPortal As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''phdCurrentTime control.
    '''</summary>
    Protected phdCurrentTime As Global.System.Web.UI.WebControls.PlaceHolder

    '''<summary>
    '''lblUser control.
    '''</summary>
    Protected lblUser As Global.System.Web.UI.WebControls.Label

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

Partial Public Class myAdministrator_School_showLogo

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class

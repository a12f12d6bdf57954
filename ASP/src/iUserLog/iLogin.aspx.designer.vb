Partial Public Class iUserLog_iLogin
    
    '''<summary>
    '''iLog control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected iLog As Global.System.Web.UI.WebControls.Login
End Class

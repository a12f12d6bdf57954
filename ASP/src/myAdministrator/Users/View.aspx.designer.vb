Option Strict On
Option Explicit On


Partial Public Class myAdministrator_Users_View

    '''<summary>
    '''drpProfile control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected drpProfile As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''grdViewAllUsers control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected grdViewAllUsers As Global.System.Web.UI.WebControls.GridView
End Class

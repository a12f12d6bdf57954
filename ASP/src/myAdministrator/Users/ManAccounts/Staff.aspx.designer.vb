Option Strict On
Option Explicit On


Partial Class myAdministrator_Users_ManAccounts_Staff

    '''<summary>
    '''grdView control.
    '''</summary>
    Protected WithEvents grdView As Global.System.Web.UI.WebControls.GridView
End Class

Option Strict On
Option Explicit On

Partial Public Class myFinance_Setups_ExpenseTypes

    '''<summary>
    '''hdnID control.
    '''</summary>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lbTitle control.
    '''</summary>
    Protected lbTitle As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtType control.
    '''</summary>
    Protected txtType As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView

End Class

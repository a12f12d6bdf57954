Option Strict On
Option Explicit On


Partial Public Class myFinance_Setups_FeesItems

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
    '''lblItem control.
    '''</summary>
    Protected lblItem As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtItemName control.
    '''</summary>
    Protected txtItemName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblDescr control.
    '''</summary>
    Protected lblDescr As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtDescr control.
    '''</summary>
    Protected txtDescr As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblPri control.
    '''</summary>
    Protected lblPri As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtPriority control.
    '''</summary>
    Protected txtPriority As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class

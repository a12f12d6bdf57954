Partial Public Class myAdministrator_Setups_Fees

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
    '''dopSchYear control.
    '''</summary>
    Protected dopSchYear As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblProg control.
    '''</summary>
    Protected lblProg As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopTerm control.
    '''</summary>
    Protected dopTerm As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblBeginDate control.
    '''</summary>
    Protected lblBeginDate As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopClass control.
    '''</summary>
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList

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

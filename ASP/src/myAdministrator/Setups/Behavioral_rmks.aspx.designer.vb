Partial Public Class myAdministrator_School_Behavioral_rmks

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected ScriptManager1 As Global.System.Web.UI.ScriptManager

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
    '''lbClassCat control.
    '''</summary>
    Protected lbClassCat As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopRemarkType control.
    '''</summary>
    Protected dopRemarkType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblRemark control.
    '''</summary>
    Protected lblRemark As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtRemark control.
    '''</summary>
    Protected txtRemark As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator5 control.
    '''</summary>
    Protected RequiredFieldValidator5 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblDef control.
    '''</summary>
    Protected lblDef As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''radDefault control.
    '''</summary>
    Protected radDefault As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView

End Class

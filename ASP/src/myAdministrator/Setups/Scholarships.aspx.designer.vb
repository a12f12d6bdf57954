Partial Public Class myAdministrator_Setups_Scholarships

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
    '''lblName control.
    '''</summary>
    Protected lblName As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtName control.
    '''</summary>
    Protected txtName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblSponsor control.
    '''</summary>
    Protected lblSponsor As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtSponsor control.
    '''</summary>
    Protected txtSponsor As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblSponsorAddress control.
    '''</summary>
    Protected lblSponsorAddress As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtSponsorAddress control.
    '''</summary>
    Protected txtSponsorAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblDescr control.
    '''</summary>
    Protected lblDescr As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtDescr control.
    '''</summary>
    Protected txtDescr As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class

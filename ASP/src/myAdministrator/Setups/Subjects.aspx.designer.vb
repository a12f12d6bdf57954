Partial Public Class myAdministrator_Setups_Subjects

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
    '''txtSubject control.
    '''</summary>
    Protected txtSubject As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqSub control.
    '''</summary>
    Protected reqSub As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblAbbr control.
    '''</summary>
    Protected lblAbbr As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtAbbr control.
    '''</summary>
    Protected txtAbbr As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblAttest control.
    '''</summary>
    Protected lblAttest As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtAttestName control.
    '''</summary>
    Protected txtAttestName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblSort control.
    '''</summary>
    Protected lblSort As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtsIndex control.
    '''</summary>
    Protected txtsIndex As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''valRange control.
    '''</summary>
    Protected valRange As Global.System.Web.UI.WebControls.RangeValidator

    '''<summary>
    '''lblSubCat control.
    '''</summary>
    Protected lblSubCat As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopSubCat control.
    '''</summary>
    Protected dopSubCat As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqSubCat control.
    '''</summary>
    Protected reqSubCat As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView

End Class

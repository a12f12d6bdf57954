Option Strict On
Option Explicit On


Partial Public Class myAdministrator_Setups_IDFormStd

    '''<summary>
    '''hdnCus1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnCus1 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnCus2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnCus2 As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnformula control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnformula As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''radClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected radClass As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''radProg control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected radProg As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''radDorm control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected radDorm As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''txtCustom1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtCustom1 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSCustom1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSCustom1 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnRCustom1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnRCustom1 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtCustom2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtCustom2 As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSCustom2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSCustom2 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnRCustom2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnRCustom2 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtformula control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtformula As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnDelFormula control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnDelFormula As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''txtIDlength control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtIDlength As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''chkGen control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected chkGen As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''btnSave control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSave As Global.System.Web.UI.WebControls.Button
End Class

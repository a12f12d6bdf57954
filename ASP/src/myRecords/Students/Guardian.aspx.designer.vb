Option Strict On
Option Explicit On


Partial Public Class myRecords_Students_Guardian

    '''<summary>
    '''hdnStudentID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnStudentID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnGuardID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hdnGuardID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hplGuadian control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hplGuadian As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hplEmergency control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hplEmergency As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hplHealthStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hplHealthStatus As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hplPhoto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected hplPhoto As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''pnlNav control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected pnlNav As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''drpTitle control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected drpTitle As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqGuName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqGuName As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''radGender control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected radGender As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''reqGender control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqGender As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''radType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected radType As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''reqType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqType As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''drpMaritalStatus control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected drpMaritalStatus As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drpCountry control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected drpCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtOccupation control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtOccupation As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqOcc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqOcc As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtWorkPhone control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtWorkPhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtHomePhone control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtHomePhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtEmail control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtPost control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtPost As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''chkUse control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected chkUse As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''drpReligion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected drpReligion As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drpHighEdu control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected drpHighEdu As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''btnPrev control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnPrev As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnSubmit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected btnSubmit As Global.System.Web.UI.WebControls.Button
End Class

Partial Public Class myAdministrator_Setups_Exam

    '''<summary>
    '''hdnExamTypeID control.
    '''</summary>
    Protected hdnExamTypeID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnPercnt control.
    '''</summary>
    Protected hdnPercnt As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Label1 control.
    '''</summary>
    Protected Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopClassGroup control.
    '''</summary>
    Protected dopClassGroup As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator4 control.
    '''</summary>
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lbTitle control.
    '''</summary>
    Protected lbTitle As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopScoreType control.
    '''</summary>
    Protected dopScoreType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtExamType control.
    '''</summary>
    Protected txtExamType As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPercentage control.
    '''</summary>
    Protected txtPercentage As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtSIndex control.
    '''</summary>
    Protected txtSIndex As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''ra control.
    '''</summary>
    Protected ra As Global.System.Web.UI.WebControls.RangeValidator

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdExamTypes control.
    '''</summary>
    Protected grdExamTypes As Global.System.Web.UI.WebControls.GridView

End Class

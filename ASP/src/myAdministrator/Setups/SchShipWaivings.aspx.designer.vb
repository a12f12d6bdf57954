Partial Public Class myAdministrator_Setups_SchShipWaivings

    '''<summary>
    '''hdnExamTypeID control.
    '''</summary>
    Protected hdnExamTypeID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lbScholarship control.
    '''</summary>
    Protected lbScholarship As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopScholarship control.
    '''</summary>
    Protected dopScholarship As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Label1 control.
    '''</summary>
    Protected Label1 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopFeesItem control.
    '''</summary>
    Protected dopFeesItem As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Label2 control.
    '''</summary>
    Protected Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtPercentage control.
    '''</summary>
    Protected txtPercentage As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RangeValidator1 control.
    '''</summary>
    Protected RangeValidator1 As Global.System.Web.UI.WebControls.RangeValidator

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grdExamTypes control.
    '''</summary>
    Protected grdExamTypes As Global.System.Web.UI.WebControls.GridView

End Class

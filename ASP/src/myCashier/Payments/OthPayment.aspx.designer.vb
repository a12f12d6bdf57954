Partial Public Class myCashier_Payments_OthPayment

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
    '''txtPmtAmount control.
    '''</summary>
    Protected txtPmtAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RangeValidator1 control.
    '''</summary>
    Protected RangeValidator1 As Global.System.Web.UI.WebControls.RangeValidator

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopPaymentType control.
    '''</summary>
    Protected dopPaymentType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator4 control.
    '''</summary>
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPaymentAs control.
    '''</summary>
    Protected txtPaymentAs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblBeginDate control.
    '''</summary>
    Protected lblBeginDate As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dbpPaymentDate control.
    '''</summary>
    Protected dbpPaymentDate As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''RequiredFieldValidator6 control.
    '''</summary>
    Protected RequiredFieldValidator6 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblDateError control.
    '''</summary>
    Protected lblDateError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''grd control.
    '''</summary>
    Protected grd As Global.System.Web.UI.WebControls.GridView

End Class

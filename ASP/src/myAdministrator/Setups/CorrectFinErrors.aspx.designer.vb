Partial Public Class myAdministrator_Setups_CorrectFinErrors

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''hdnID control.
    '''</summary>
    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnStdID control.
    '''</summary>
    Protected hdnStdID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnTermID control.
    '''</summary>
    Protected hdnTermID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnPmtType control.
    '''</summary>
    Protected hdnPmtType As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''lblError control.
    '''</summary>
    Protected lblError As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlError control.
    '''</summary>
    Protected pnlError As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lbTable control.
    '''</summary>
    Protected lbTable As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtReceiptNO control.
    '''</summary>
    Protected txtReceiptNO As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnFind control.
    '''</summary>
    Protected btnFind As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Label1 control.
    '''</summary>
    Protected Label1 As Global.System.Web.UI.WebControls.Label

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
    '''txtPaymentAs control.
    '''</summary>
    Protected txtPaymentAs As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''drpPaymentType control.
    '''</summary>
    Protected drpPaymentType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator4 control.
    '''</summary>
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtpayee control.
    '''</summary>
    Protected txtpayee As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldValidator5 control.
    '''</summary>
    Protected RequiredFieldValidator5 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblBeginDate control.
    '''</summary>
    Protected lblBeginDate As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtPmtDate control.
    '''</summary>
    Protected txtPmtDate As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Label2 control.
    '''</summary>
    Protected Label2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtCashier control.
    '''</summary>
    Protected txtCashier As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected btnSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''pnlDisplay control.
    '''</summary>
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel
End Class

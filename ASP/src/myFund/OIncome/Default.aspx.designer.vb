Option Strict On
Option Explicit On


Partial Public Class myFund_OIncome_Default

    Protected dbpPaymentDate As Global.BasicFrame.WebControls.BasicDatePicker
    Protected dopPaymentType As Global.System.Web.UI.WebControls.DropDownList
    Protected grd As Global.System.Web.UI.WebControls.GridView
    Protected hdnTermID As Global.System.Web.UI.WebControls.HiddenField
    Protected lblDateError As Global.System.Web.UI.WebControls.Label
    Protected txtPaymentAs As Global.System.Web.UI.WebControls.TextBox
    Protected txtPmtAmount As Global.System.Web.UI.WebControls.TextBox
End Class

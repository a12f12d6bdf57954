Option Strict On
Option Explicit On


Partial Public Class myFund_Correction_Expense

    Protected lblError As Global.System.Web.UI.WebControls.Label
    Protected pnlError As Global.System.Web.UI.WebControls.Panel
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected dopExType As Global.System.Web.UI.WebControls.DropDownList
    Protected btnFind As Global.System.Web.UI.WebControls.Button
    Protected Label1 As Global.System.Web.UI.WebControls.Label
    Protected txtPmtAmount As Global.System.Web.UI.WebControls.TextBox
    Protected RangeValidator1 As Global.System.Web.UI.WebControls.RangeValidator
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtPaymentAs As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected drpPaymentType As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtpayee As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator5 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblBeginDate As Global.System.Web.UI.WebControls.Label
    Protected txtPmtDate As Global.System.Web.UI.WebControls.TextBox
    Protected Label2 As Global.System.Web.UI.WebControls.Label
    Protected txtCashier As Global.System.Web.UI.WebControls.TextBox
    Protected txtComments As Global.System.Web.UI.WebControls.TextBox
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel
    Protected lblInfo As Global.System.Web.UI.WebControls.Label
    Protected grdExp As Global.System.Web.UI.WebControls.GridView
    Protected pnlData As Global.System.Web.UI.WebControls.Panel
End Class

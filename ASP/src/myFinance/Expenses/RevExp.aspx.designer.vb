Option Strict On
Option Explicit On


Partial Public Class myFinance_Expenses_RevExp

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected dopExpenseType As Global.System.Web.UI.WebControls.DropDownList
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class

Option Strict On
Option Explicit On


Partial Public Class iUserLog_iUsers_forgotPass

    Protected hdnUserID As Global.System.Web.UI.WebControls.HiddenField
    Protected pnlUser As Global.System.Web.UI.WebControls.Panel
    Protected UserName As Global.System.Web.UI.WebControls.TextBox
    Protected ltlUFailure As Global.System.Web.UI.WebControls.Literal
    Protected pnlQues As Global.System.Web.UI.WebControls.Panel
    Protected ltlUserName As Global.System.Web.UI.WebControls.Literal
    Protected Question As Global.System.Web.UI.WebControls.Literal
    Protected Answer As Global.System.Web.UI.WebControls.TextBox
    Protected pnlSuccess As Global.System.Web.UI.WebControls.Panel
    Protected ltlSucess As Global.System.Web.UI.WebControls.Literal
End Class

Option Strict On
Option Explicit On


Partial Public Class myAdministrator_Setups_Program

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected lbTitle As Global.System.Web.UI.WebControls.Label
    Protected txtProgram As Global.System.Web.UI.WebControls.TextBox
    Protected reqDorm As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblPrCode As Global.System.Web.UI.WebControls.Label
    Protected txtProgCode As Global.System.Web.UI.WebControls.TextBox
    Protected txtIDForm As Global.System.Web.UI.WebControls.TextBox
    Protected btnSave As Global.System.Web.UI.WebControls.Button
    Protected grd As Global.System.Web.UI.WebControls.GridView
End Class

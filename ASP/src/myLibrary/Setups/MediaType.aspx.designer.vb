Option Strict On
Option Explicit On


Partial Public Class myLibrary_Setups_MediaType

    Protected hdnMedia As Global.System.Web.UI.WebControls.HiddenField
    Protected txtMediaID As Global.System.Web.UI.WebControls.TextBox
    Protected txtDesc As Global.System.Web.UI.WebControls.TextBox
    Protected chkDefault As Global.System.Web.UI.WebControls.CheckBox
    Protected MediaList As Global.System.Web.UI.WebControls.GridView
End Class

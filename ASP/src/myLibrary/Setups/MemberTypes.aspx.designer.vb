Option Strict On
Option Explicit On


Partial Public Class myLibrary_Setups_MemberTypes

    Protected hdnTypeID As Global.System.Web.UI.WebControls.HiddenField
    Protected txtTypeID As Global.System.Web.UI.WebControls.TextBox
    Protected txtDesc As Global.System.Web.UI.WebControls.TextBox
    Protected txtMaxFines As Global.System.Web.UI.WebControls.TextBox
    Protected chkDefault As Global.System.Web.UI.WebControls.CheckBox
    Protected MemberTypeList As Global.System.Web.UI.WebControls.GridView
End Class

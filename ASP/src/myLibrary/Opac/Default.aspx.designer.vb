Option Strict On
Option Explicit On


Partial Public Class myLibrary_Opac_Default

    Protected dopSearchBy As Global.System.Web.UI.WebControls.DropDownList

    Protected txtSearchText As Global.System.Web.UI.WebControls.TextBox

    Protected btnSearchPh As Global.System.Web.UI.WebControls.Button

    Protected dlBibs As Global.System.Web.UI.WebControls.DataList
End Class

Option Strict On
Option Explicit On


Partial Public Class myLibrary_Cataloging_ViewBib

    Protected hdnBibID As Global.System.Web.UI.WebControls.HiddenField
    Protected lblMatType As Global.System.Web.UI.WebControls.Label
    Protected lblCollection As Global.System.Web.UI.WebControls.Label
    Protected lblCallNum As Global.System.Web.UI.WebControls.Label
    Protected lblTitle As Global.System.Web.UI.WebControls.Label
    Protected lblTitleRem As Global.System.Web.UI.WebControls.Label
    Protected lblPersName As Global.System.Web.UI.WebControls.Label
    Protected lblStmtRes As Global.System.Web.UI.WebControls.Label
    Protected lblOpac As Global.System.Web.UI.WebControls.Label
    Protected hypAdd As Global.System.Web.UI.WebControls.HyperLink
    Protected hypEdit As Global.System.Web.UI.WebControls.HyperLink
    Protected hypDel As Global.System.Web.UI.WebControls.HyperLink
    Protected plCopies As Global.System.Web.UI.WebControls.PlaceHolder
    Protected plBibData As Global.System.Web.UI.WebControls.PlaceHolder
End Class

Option Strict On
Option Explicit On


Partial Public Class myFinance_Reports_Default

    '''<summary>
    '''lblinform control.
    '''</summary>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopGender control.
    '''</summary>
    Protected dopGender As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dopAccYear control.
    '''</summary>
    Protected dopAccYear As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqAcYear control.
    '''</summary>
    Protected reqAcYear As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopTerm control.
    '''</summary>
    Protected dopTerm As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqTerm control.
    '''</summary>
    Protected reqTerm As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopDayBoarding control.
    '''</summary>
    Protected dopDayBoarding As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Panel1 control.
    '''</summary>
    Protected Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''rStdID control.
    '''</summary>
    Protected rStdID As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''ltbnStdFinStatement control.
    '''</summary>
    Protected ltbnStdFinStatement As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdBill control.
    '''</summary>
    Protected lbtnstdBill As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdPmnts control.
    '''</summary>
    Protected lbtnstdPmnts As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStdPermit control.
    '''</summary>
    Protected lbtnStdPermit As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopClass control.
    '''</summary>
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lbtnClassLstrpt control.
    '''</summary>
    Protected lbtnClassLstrpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassTermnalRpt control.
    '''</summary>
    Protected lbtnClassTermnalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''LinkButton5 control.
    '''</summary>
    Protected LinkButton5 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnAllTerminalRpt control.
    '''</summary>
    Protected lbtnAllTerminalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''LinkButton6 control.
    '''</summary>
    Protected LinkButton6 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStats control.
    '''</summary>
    Protected lbtnStats As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnSchAdmisionList control.
    '''</summary>
    Protected lbtnSchAdmisionList As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnSchClassList control.
    '''</summary>
    Protected lbtnSchClassList As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''LinkButton7 control.
    '''</summary>
    Protected LinkButton7 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnTodayFeesDetails control.
    '''</summary>
    Protected lbtnTodayFeesDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtntodayPmtSum control.
    '''</summary>
    Protected lbtntodayPmtSum As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnTodayPmtDetails control.
    '''</summary>
    Protected lbtnTodayPmtDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnAllPermit control.
    '''</summary>
    Protected lbtnAllPermit As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnPermitedStd control.
    '''</summary>
    Protected lbtnPermitedStd As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnNotPermitedstd control.
    '''</summary>
    Protected lbtnNotPermitedstd As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnItemizedFees control.
    '''</summary>
    Protected lbtnItemizedFees As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dbpFrom control.
    '''</summary>
    Protected dbpFrom As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''reqDateFr control.
    '''</summary>
    Protected reqDateFr As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dbpTo control.
    '''</summary>
    Protected dbpTo As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''reqDateRo control.
    '''</summary>
    Protected reqDateRo As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopPaymentType control.
    '''</summary>
    Protected dopPaymentType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnFessDetails control.
    '''</summary>
    Protected lbtnFessDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnItemizedperiodic control.
    '''</summary>
    Protected lbtnItemizedperiodic As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnPmtDetails control.
    '''</summary>
    Protected lbtnPmtDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnPmtSum control.
    '''</summary>
    Protected lbtnPmtSum As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnFeesExpense control.
    '''</summary>
    Protected lbtnFeesExpense As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnExpenses control.
    '''</summary>
    Protected lbtnExpenses As Global.System.Web.UI.WebControls.LinkButton

End Class

Option Strict On
Option Explicit On


Partial Public Class myFund_Reports_Default

    '''<summary>
    '''lblinform control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lblinform As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''dopGender control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopGender As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''dopAccYear control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopAccYear As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqAcYear control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqAcYear As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopTerm control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopTerm As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqTerm control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqTerm As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopDayBoarding control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopDayBoarding As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Panel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''rStdID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected rStdID As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''ltbnStdFinStatement control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected ltbnStdFinStatement As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdBill control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnstdBill As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdPmnts control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnstdPmnts As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lbtnClassLstrpt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnClassLstrpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassTermnalRpt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnClassTermnalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnCurrBal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnCurrBal As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnAllTerminalRpt control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnAllTerminalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''LinkButton6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected LinkButton6 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStats control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnStats As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnTodayFeesDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnTodayFeesDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtntodayPmtSum control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtntodayPmtSum As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnTodayPmtDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnTodayPmtDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnItemizedFees control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnItemizedFees As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dbpFrom control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dbpFrom As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''reqDateFr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqDateFr As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dbpTo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dbpTo As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''reqDateRo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected reqDateRo As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopPaymentType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected dopPaymentType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnFessDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnFessDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnItemizedperiodic control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnItemizedperiodic As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnPmtDetails control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnPmtDetails As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnPmtSum control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnPmtSum As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnFeesExpense control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnFeesExpense As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnExpenses control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected lbtnExpenses As Global.System.Web.UI.WebControls.LinkButton
End Class

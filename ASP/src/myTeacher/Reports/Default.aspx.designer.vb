Partial Public Class myTeacher_Reports_Default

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
    '''RequiredFieldValidator4 control.
    '''</summary>
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopTerm control.
    '''</summary>
    Protected dopTerm As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator5 control.
    '''</summary>
    Protected RequiredFieldValidator5 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopDayBoarding control.
    '''</summary>
    Protected dopDayBoarding As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Panel1 control.
    '''</summary>
    Protected Panel1 As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''lbtnTeacherDemo control.
    '''</summary>
    Protected lbtnTeacherDemo As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnTeacherSubjects control.
    '''</summary>
    Protected lbtnTeacherSubjects As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnTeacherClass control.
    '''</summary>
    Protected lbtnTeacherClass As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''drpTeacherClass control.
    '''</summary>
    Protected drpTeacherClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopTeacherSubject control.
    '''</summary>
    Protected dopTeacherSubject As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator3 control.
    '''</summary>
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lbtnTeacherAssessment control.
    '''</summary>
    Protected lbtnTeacherAssessment As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopClass control.
    '''</summary>
    Protected dopClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator1 control.
    '''</summary>
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''RequiredFieldValidator6 control.
    '''</summary>
    Protected RequiredFieldValidator6 As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lbtnClassLstrpt control.
    '''</summary>
    Protected lbtnClassLstrpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassAssessment control.
    '''</summary>
    Protected lbtnClassAssessment As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassPositionsRpt control.
    '''</summary>
    Protected lbtnClassPositionsRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassTermnalRpt control.
    '''</summary>
    Protected lbtnClassTermnalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''LinkButton1 control.
    '''</summary>
    Protected LinkButton1 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''rStdID control.
    '''</summary>
    Protected rStdID As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lbtnstdTerminalRpt control.
    '''</summary>
    Protected lbtnstdTerminalRpt As Global.System.Web.UI.WebControls.LinkButton
End Class

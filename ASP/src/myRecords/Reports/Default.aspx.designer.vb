Option Strict On
Option Explicit On

Partial Public Class myRecords_Reports_Default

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
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''rStdID control.
    '''</summary>
    Protected rStdID As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''ltbnStdReport control.
    '''</summary>
    Protected ltbnStdReport As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdTerminalRpt control.
    '''</summary>
    Protected lbtnstdTerminalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdAcaRpt control.
    '''</summary>
    Protected lbtnstdAcaRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnstdStatusHis control.
    '''</summary>
    Protected lbtnstdStatusHis As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStdAsessment control.
    '''</summary>
    Protected lbtnStdAsessment As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStdClassHistory control.
    '''</summary>
    Protected lbtnStdClassHistory As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnGuardAdd control.
    '''</summary>
    Protected lbtnGuardAdd As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStdTranscript control.
    '''</summary>
    Protected lbtnStdTranscript As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStdProg control.
    '''</summary>
    Protected lbtnStdProg As Global.System.Web.UI.WebControls.LinkButton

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
    '''lbtnClassTermnalRpt control.
    '''</summary>
    Protected lbtnClassTermnalRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassPositionsRpt control.
    '''</summary>
    Protected lbtnClassPositionsRpt As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassAssessment control.
    '''</summary>
    Protected lbtnClassAssessment As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnClassPerform control.
    '''</summary>
    Protected lbtnClassPerform As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnStaffList control.
    '''</summary>
    Protected lbtnStaffList As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnNonTe control.
    '''</summary>
    Protected lbtnNonTe As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopTeacher control.
    '''</summary>
    Protected dopTeacher As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RequiredFieldValidator2 control.
    '''</summary>
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator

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
    '''LinkButton14 control.
    '''</summary>
    Protected LinkButton14 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''lbtnSchCurrentStudents control.
    '''</summary>
    Protected lbtnSchCurrentStudents As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchStatus control.
    '''</summary>
    Protected dopSchStatus As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnSchStatus control.
    '''</summary>
    Protected lbtnSchStatus As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchLevel control.
    '''</summary>
    Protected dopSchLevel As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnschLevel control.
    '''</summary>
    Protected lbtnschLevel As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchProgram control.
    '''</summary>
    Protected dopSchProgram As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnSchProgram control.
    '''</summary>
    Protected lbtnSchProgram As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchHouse control.
    '''</summary>
    Protected dopSchHouse As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnSchHouse control.
    '''</summary>
    Protected lbtnSchHouse As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchDorm control.
    '''</summary>
    Protected dopSchDorm As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnSchDorm control.
    '''</summary>
    Protected lbtnSchDorm As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchScholarship control.
    '''</summary>
    Protected dopSchScholarship As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnSchScholraship control.
    '''</summary>
    Protected lbtnSchScholraship As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopSchDenom control.
    '''</summary>
    Protected dopSchDenom As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lbtnSchDenom control.
    '''</summary>
    Protected lbtnSchDenom As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''dopLevelPos control.
    '''</summary>
    Protected dopLevelPos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''LinkButton2 control.
    '''</summary>
    Protected LinkButton2 As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class

' Teacher reports page. On first load it fills the year, term, class and subject dropdowns with
' SQL filtered by the current user's school and teacher ID. Change events refill the lists that
' depend on the changed one: year feeds term and both class lists, term feeds the class-teacher
' list, and the teacher's class feeds subjects. Each report link calls getqString to turn the
' current selections into Key=Value strings and passes them, with a report name, to
' Utilities.Alert.ShowReport. The subj and std fields are set by two handlers around their
' getqString call to change where the class comes from and which keys are sent.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes

Partial Public Class myTeacher_Reports_Default
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' When True, [Class] reads drpTeacherClass instead of dopClass. Only
    ''' lbtnTeacherAssessment_Click sets it, for the length of one getqString call, and each new
    ''' page instance starts it at False.
    ''' </summary>
    Private subj As Boolean
    ''' <summary>
    ''' When True, getqString looks up the student's class for the selected term and leaves out
    ''' TeacherID and SubjectID; only lbtnstdTerminalRpt_Click sets it.
    ''' </summary>
    Private std As Boolean
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lists are filled only on the first request. On postbacks their items and selections come
        ' back from view state, and the change handlers refill the dependent ones.
        If Not IsPostBack Then
            loadCombos()
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal; for example, O'Neil
    ''' becomes O''Neil. Nothing is passed back unchanged.
    ''' </summary>
    Private Shared Function SqlSafe(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Private Sub loadCombos()
        ' The year list is filled before setCurrentAccYear and the fill methods below, because
        ' they all read dopAccYear.SelectedValue.
        Dim strSQLYear As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & SqlSafe((New Utilities.GetUser).SchoolID) & "' ORDER BY IsCurrent DESC"
        Dim strSQLTeach As String = "select TeacherID,(isnull(Surname,'') + ', '+isnull(Firstname,'') + ' '+isnull(OtherNames,'')) as TeacherName from velveria.Teachers Where SchoolID = '" & (New Utilities.GetUser).SchoolID & "'"
        Dim strSQLStatus As String = "select StatusID, StatusName from velveria.StudentStatusSetup where SchoolID = '" & (New Utilities.GetUser).SchoolID & "' ORDER BY IsDefault DESC"
        Dim rfill As New Utilities.Utils
        rfill.PopulateCombos(dopAccYear, strSQLYear)
        ' Order matters: the term list must be set before fillTeacherClasses reads dopTerm, and
        ' drpTeacherClass must be filled before fillTeacherSubjects reads it.
        setCurrentAccYear()
        fillTerm()
        fillTeacherSubsClasses()
        fillTeacherClasses()
        fillTeacherSubjects()
    End Sub

    ''' <summary>
    ''' Fills drpTeacherClass with the distinct classes in which the current teacher has subjects
    ''' for the selected year; the term is not used.
    ''' </summary>
    Private Sub fillTeacherSubsClasses()
        Dim u As Utilities.Utils = New Utilities.Utils()
        Dim pno As String
        pno = " Select  distinct t.ClassID,t.ClassName from  velveria.TeacherSubjects t where t.SchoolID = '" + SqlSafe((New Utilities.GetUser).SchoolID) + "' and t.TeacherID='" + _
              SqlSafe(New Utilities.GetUser().GetCurrent) + "' and t.YearID='" + SqlSafe(dopAccYear.SelectedValue) + "'"
        u.PopulateCombos(Me.drpTeacherClass, pno)
    End Sub
    Private Sub fillTerm()
        Dim strTerm As String
        ' Terms of the selected year for this school, with the current term listed first.
        strTerm = " Select TermID,TermName from velveria.Term where YearID='" & SqlSafe(dopAccYear.SelectedValue) & "' and SchoolID = '" & SqlSafe((New Utilities.GetUser).SchoolID) & "' order by Iscurrent DESC"
        Dim rfil As New Utilities.Utils
        rfil.PopulateCombos(dopTerm, strTerm)
    End Sub
    Private Sub setCurrentAccYear()
        ' Any exception is swallowed, for example when getCurrentAccYear returns a value not in
        ' the list and setting SelectedValue throws; the existing selection then stays in place.
        Try
            Dim sch As Utilities.school = New Utilities.school((New Utilities.GetUser).SchoolID)
            dopAccYear.SelectedValue = sch.getCurrentAccYear
        Catch
        End Try
    End Sub

    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Term is refilled first because fillTeacherClasses filters by it, and drpTeacherClass is
        ' refilled before fillTeacherSubjects, which filters by it.
        fillTerm()
        fillTeacherClasses()
        fillTeacherSubsClasses()
        fillTeacherSubjects()

    End Sub
    Private Sub fillTeacherClasses()
        Dim pno As String
        ' Classes the current teacher is recorded against in ClassesTeacherHistory for the
        ' selected term, joined to Classes to get the class name.
        pno = "select cl.ClassID,cl.ClassName from velveria.Classes cl inner join velveria.ClassesTeacherHistory t on t.ClassID=cl.ClassID where t.TeacherID='" & SqlSafe(Teacher) & "' and t.termID='" & SqlSafe(dopTerm.SelectedValue) & "' and t.SchoolID = '" & SqlSafe((New Utilities.GetUser).SchoolID) & "'"
        Dim rfil As New Utilities.Utils
        rfil.PopulateCombos(dopClass, pno)
    End Sub

    Private Sub fillTeacherSubjects()
        Dim pno As String
        ' Subjects the teacher teaches in the selected year for the class chosen in
        ' drpTeacherClass; an empty class selection becomes Class_ID = '' in the query.
        pno = " select  distinct s.SubjectID,s.SubjectName from velveria.CoursesTeachers ct inner join velveria.Subjects s on s.SubjectID=ct.Course_ID where ct.Teacher_ID='" & SqlSafe(Teacher) & "' and Year_ID= '" & _
        SqlSafe(dopAccYear.SelectedValue) & "'  and ct.School_ID = '" & SqlSafe((New Utilities.GetUser).SchoolID) & "' and Class_ID='" & SqlSafe(drpTeacherClass.SelectedValue) & "'"
        Dim rf As New Utilities.Utils
        rf.PopulateCombos(dopTeacherSubject, pno)
    End Sub
    Protected Sub lbtnSchAdmisionList_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("AdmissionList", qStr)
    End Sub

    ''' <summary>
    ''' Collects each non-empty selection as &amp;Key=Value, then splits on &amp; and drops empty
    ''' entries to give the array for ShowReport. For example, gender F, year 2, term 5, class 7, no
    ''' boarding, student or subject, with std False, gives Gender=F, YearID=2, TermID=5, ClassID=7
    ''' and TeacherID set to the current user.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim qStrings As String = ""
        If Not String.IsNullOrEmpty(Gender) Then
            qStrings = qStrings & "&Gender=" & Gender
        End If
        If Not String.IsNullOrEmpty(AcademicYear) Then
            qStrings = qStrings & "&YearID=" & AcademicYear
        End If
        If Not String.IsNullOrEmpty(Term) Then
            qStrings = qStrings & "&TermID=" & Term
        End If
        If Not String.IsNullOrEmpty(DayBoarding) Then
            qStrings = qStrings & "&Boarding=" & DayBoarding
        End If
        If Not String.IsNullOrEmpty([Class]) Then
            ' In std mode the class comes from the student's StudentClasses record for this school
            ' and term, not from the dropdown, which only has to be non-empty. If the lookup
            ' throws, for example with no student ID, ClassID is silently left out.
            If Not std Then
                qStrings = qStrings & "&ClassID=" & [Class]
            Else
                Try
                    Dim scd As Data.School.StudentClasses = Data.School.StudentClasses.Get(StudentID, (New Utilities.GetUser).SchoolID, Term)
                    qStrings = qStrings & "&ClassID=" & scd.ClassID
                Catch
                End Try
            End If
        End If
        If Not String.IsNullOrEmpty(StudentID) Then
            qStrings = qStrings & "&StudentID=" & StudentID
        End If
        ' Teacher is the logged-in user, so TeacherID is sent whenever that ID is non-empty,
        ' except in std mode.
        If Not String.IsNullOrEmpty(Teacher) Then
            If Not std Then
                qStrings = qStrings & "&TeacherID=" & Teacher
            End If
        End If
        If Not String.IsNullOrEmpty(Subject) Then
            If Not std Then
                qStrings = qStrings & "&SubjectID=" & Subject
            End If
        End If
        ' Only lbtnClassTermnalRpt_Click passes True.
        If classReport Then
            qStrings = qStrings & "&ClassReport=yes"
        End If
        Return qStrings.Split("&".ToCharArray(), System.StringSplitOptions.RemoveEmptyEntries)
    End Function
    ''' <summary>
    ''' Each selection property maps an empty value to Nothing, so getqString skips that key.
    ''' </summary>
    Private ReadOnly Property StudentID As String
        Get
            If String.IsNullOrEmpty(txtStudentID.Text) Then
                Return Nothing
            Else
                Return txtStudentID.Text
            End If
        End Get
    End Property
    Private ReadOnly Property Gender As String
        Get
            If String.IsNullOrEmpty(dopGender.SelectedValue) Then
                Return Nothing
            Else
                Return dopGender.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property AcademicYear As String
        Get
            If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
                Return Nothing
            Else
                Return dopAccYear.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property Term As String
        Get
            If String.IsNullOrEmpty(dopTerm.SelectedValue) Then
                Return Nothing
            Else
                Return dopTerm.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property DayBoarding As String
        Get
            If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
                Return Nothing
            Else
                Return dopDayBoarding.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property [Class] As String
        Get
            ' subj picks which dropdown holds the class: drpTeacherClass for the subject
            ' assessment, dopClass otherwise.
            If Not subj Then
                If String.IsNullOrEmpty(dopClass.SelectedValue) Then
                    Return Nothing
                Else
                    Return dopClass.SelectedValue
                End If
            Else
                If String.IsNullOrEmpty(drpTeacherClass.SelectedValue) Then
                    Return Nothing
                Else
                    Return drpTeacherClass.SelectedValue
                End If
            End If
        End Get
    End Property

    Private ReadOnly Property Teacher As String
        Get
            ' The logged-in user's ID doubles as the teacher ID in every teacher SQL filter and in
            ' the TeacherID key.
            Return (New Utilities.GetUser).GetCurrent
        End Get
    End Property

    Private ReadOnly Property Subject As String
        Get
            If String.IsNullOrEmpty(dopTeacherSubject.SelectedValue) Then
                Return Nothing
            Else
                Return dopTeacherSubject.SelectedValue
            End If
        End Get
    End Property

    Protected Sub lbtnClassLstrpt_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("ClassList", qStr)
    End Sub

    ''' <summary>
    ''' Same report name and parameters as lbtnClassLstrpt_Click.
    ''' </summary>
    Protected Sub lbtnSchClassList_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("ClassList", qStr)


    End Sub

    Protected Sub lbtnTeacherClass_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("ClassTeacher", qStr)
    End Sub

    Protected Sub lbtnTeacherSubjects_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("TeacherSubjects", qStr)
    End Sub

    Protected Sub lbtnSchStatus_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdStatus", qStr)
    End Sub

    Protected Sub lbtnschLevel_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdLevel", qStr)
    End Sub

    Protected Sub lbtnSchProgram_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdPrograms", qStr)
    End Sub

    Protected Sub lbtnSchHouse_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdHouse", qStr)
    End Sub

    Protected Sub lbtnSchScholraship_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdScholarship", qStr)
    End Sub

    Protected Sub lbtnSchDenom_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdDenomination", qStr)
    End Sub

    Protected Sub lbtnTeacherDemo_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("TeacherDemo", qStr)
    End Sub

    ''' <summary>
    ''' Also sends the ClassList report with the same parameters.
    ''' </summary>
    Protected Sub lbtnStdClassHistory_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("ClassList", qStr)
    End Sub

    ''' <summary>
    ''' Same report and parameters as lbtnSchStatus_Click.
    ''' </summary>
    Protected Sub lbtnstdStatusHis_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdStatus", qStr)
    End Sub

    Protected Sub lbtnStdAsessment_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdAssessment", qStr)
    End Sub

    Protected Sub lbtnstdTerminalRpt_Click(sender As Object, e As EventArgs)
        ' std is set only around getqString so it cannot carry into other handlers. The report
        ' gets StudentID and the looked-up class, but no teacher or subject.
        std = True
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("StdTerminalReport", qStr)
        std = False
    End Sub

    Protected Sub lbtnClassTermnalRpt_Click(sender As Object, e As EventArgs)
        ' Checks dopClass directly. Without a class the user gets a message instead of a report;
        ' with one, ClassReport=yes is added.
        If Not String.IsNullOrEmpty(dopClass.SelectedValue) Then
            Dim qStr As String() = getqString(True)
            Utilities.Alert.ShowReport("StdTerminalReport", qStr)
        Else
            Utilities.Alert.Show("Please select class First!")
        End If
    End Sub

    Protected Sub lbtnTeacherAssessment_Click(sender As Object, e As EventArgs)
        ' subj switches [Class] to drpTeacherClass, the list the subject dropdown is filtered by,
        ' for this one call.
        subj = True
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("SubjectAssessment", qStr)
        subj = False
    End Sub

    Protected Sub lbtnClassAssessment_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("ClassAssessment", qStr)
    End Sub

    Protected Sub lbtnClassPositionsRpt_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("ClassPos", qStr)
    End Sub

    Protected Sub lbtnLevelPos_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Utilities.Alert.ShowReport("LevelPos", qStr)
    End Sub

    Protected Sub lbtnstdAcaRpt_Click(sender As Object, e As EventArgs)

    End Sub

    Protected Sub dopTerm_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Only fillTeacherClasses depends on the term; the other two filter by year but are
        ' refilled as well.
        fillTeacherClasses()
        fillTeacherSubsClasses()
        fillTeacherSubjects()
    End Sub

    Protected Sub drpTeacherClass_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Subjects are the only list filtered by drpTeacherClass.
        fillTeacherSubjects()
    End Sub
End Class

' Builds a reporting page where the user picks filters from drop-down lists and a student ID box,
' then opens named reports with those filters. On the first request, loadCombos fills every list
' with rows for the current user's school, selects the current academic year and then loads that
' year's terms. Changing the year refreshes the terms and the teacher's subjects, and changing the
' teacher refreshes the subjects. Each report button turns the current selections into key=value
' strings through getqString and passes them, with a report name, to Utilities.Alert.ShowReport.
Imports VelveRia.Classes

Partial Public Class myHead_Records
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Lists are filled only on the first request, so a postback from a list change or a report
    ''' button works with the selections the user already made.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombos()
        End If
    End Sub
    ''' <summary>
    ''' Every query returns an ID column followed by a display column and is limited to the school
    ''' ID of the user from GetUser. Years are sorted current first and statuses default first, so
    ''' those rows sit at the top of their lists.
    ''' </summary>
    Private Sub loadCombos()
        Dim yearSql As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & New Utilities.GetUser().SchoolID & "' ORDER BY IsCurrent DESC"
        ' Missing name parts become empty strings through isnull, so Surname "A", Firstname "B"
        ' and a null OtherNames give "A, B " with a trailing space.
        Dim teacherSql As String = "select TeacherID,(isnull(Surname,'') + ', '+isnull(Firstname,'') + ' '+isnull(OtherNames,'')) as TeacherName from velveria.Teachers Where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim ClassSql As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim statusSql As String = "select StatusID, StatusName from velveria.StudentStatusSetup where SchoolID = '" & New Utilities.GetUser().SchoolID & "' ORDER BY IsDefault DESC"
        Dim levelsql As String = "select c.CategoryID,c.Description from velveria.ClassCategory c where c.SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim programSql As String = "select ProgramID,ProgramName from velveria.EduPrograms Where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim dormSql As String = "select DormID,Dormitory from velveria.Dormitory Where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim scholarshipSql As String = "select s.ScholarshipID,s.Name from velveria.Scholarships s Where s.SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        ' Denominations come from existing student records rather than a setup table, upper-cased
        ' and made distinct. Only values already stored appear, and spellings that differ only in
        ' case merge into one entry.
        Dim denomSql As String = "select distinct upper(Denomination)as Denom from pupil.Students Where Denomination is not null and SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim utils As New Utilities.Utils
        utils.PopulateCombos(Me.dopAccYear, yearSql)
        utils.PopulateCombos(Me.dopTeacher, teacherSql)
        utils.PopulateCombos(Me.dopClass, ClassSql)
        utils.PopulateCombos(Me.dopSchStatus, statusSql)
        utils.PopulateCombos(Me.dopSchLevel, levelsql)
        utils.PopulateCombos(Me.dopSchProgram, programSql)
        utils.PopulateCombos(Me.dopSchHouse, dormSql)
        utils.PopulateCombos(Me.dopSchScholarship, scholarshipSql)
        utils.PopulateCombos(Me.dopSchDenom, denomSql)
        ' The same class-category query feeds a second list, which getqString reads through
        ' LevelPos.
        utils.PopulateCombos(Me.dopLevelPos, levelsql)
        ' The year must be selected before fillTerm runs, because the term query reads
        ' dopAccYear.SelectedValue.
        setCurrentAccYear()
        fillTerm()
    End Sub
    Private Sub fillTerm()
        ' Single quotes in the selected year are doubled so the value stays inside the quoted SQL
        ' literal. Terms are sorted with the current term first.
        Dim termSql As String = " Select TermID,TermName from velveria.Term where YearID='" & Me.dopAccYear.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & New Utilities.GetUser().SchoolID & "' order by IsCurrent DESC"
        Dim utils As New Utilities.Utils
        utils.PopulateCombos(Me.dopTerm, termSql)
    End Sub
    Private Sub setCurrentAccYear()
        Try
            ' If the lookup fails, or returns a year that is not in the list, the exception is
            ' swallowed. The list then keeps its existing selection, which is normally the first
            ' row because years are sorted current first.
            Me.dopAccYear.SelectedValue = New Utilities.school(New Utilities.GetUser().SchoolID).getCurrentAccYear()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' This report receives only the student ID, under the key StdID rather than the StudentID key
    ''' that getqString uses. An empty box still sends "StdID=".
    ''' </summary>
    Protected Sub ltbnStdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim stdID As String = txtStudentID.Text
        Dim x(0) As String
        x(0) = "StdID=" & stdID
        Utilities.Alert.ShowReport("StudentDemo", x)
    End Sub

    ''' <summary>
    ''' Both the term list and the teacher's subject list depend on the chosen year, so both are
    ''' reloaded.
    ''' </summary>
    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
        fillTeacherSubjects()
    End Sub
    Private Sub fillTeacherSubjects()
        ' distinct collapses repeated teacher–course links into one row per subject. The rows are
        ' restricted to the selected teacher and year.
        Dim qString As String = " select  distinct s.SubjectID,s.SubjectName from velveria.CoursesTeachers ct inner join velveria.Subjects s on s.SubjectID=ct.Course_ID where ct.Teacher_ID='" & Me.dopTeacher.SelectedValue.Replace("'", "''") & "' and Year_ID= '" & Me.dopAccYear.SelectedValue.Replace("'", "''") & "'  and ct.School_ID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim utils As New Utilities.Utils
        utils.PopulateCombos(Me.dopTeacherSubject, qString)
    End Sub
    ''' <summary>
    ''' Only the subject list depends on the teacher, so terms are left alone.
    ''' </summary>
    Protected Sub dopTeacher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTeacherSubjects()
    End Sub
    Protected Sub lbtnSchAdmisionList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("AdmissionList", qString)
    End Sub
    ''' <summary>
    ''' Each non-empty filter adds "&amp;Key=value" in a fixed order, and empty selections are
    ''' skipped because the properties below return Nothing for them. For example, Gender "M" and
    ''' YearID "5" give "&amp;Gender=M&amp;YearID=5", which becomes {"Gender=M", "YearID=5"}. With
    ''' classReport True, "ClassReport=yes" is appended last.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim strqString As String = ""
        If Not String.IsNullOrEmpty(Me.Gender) Then
            strqString &= "&Gender=" & Me.Gender
        End If
        If Not String.IsNullOrEmpty(Me.AcademicYear) Then
            strqString &= "&YearID=" & Me.AcademicYear
        End If
        If Not String.IsNullOrEmpty(Me.Term) Then
            strqString &= "&TermID=" & Me.Term
        End If
        If Not String.IsNullOrEmpty(Me.DayBoarding) Then
            strqString &= "&Boarding=" & Me.DayBoarding
        End If
        If Not String.IsNullOrEmpty(Me.Class) Then
            strqString &= "&ClassID=" & Me.Class
        End If
        If Not String.IsNullOrEmpty(Me.StudentID) Then
            strqString &= "&StudentID=" & Me.StudentID
        End If
        If Not String.IsNullOrEmpty(Me.Teacher) Then
            strqString &= "&TeacherID=" & Me.Teacher
        End If
        If Not String.IsNullOrEmpty(Me.Subject) Then
            strqString &= "&SubjectID=" & Me.Subject
        End If
        If Not String.IsNullOrEmpty(Me.Status) Then
            strqString &= "&StatusID=" & Me.Status
        End If
        If Not String.IsNullOrEmpty(Me.Level) Then
            strqString &= "&LevelID=" & Me.Level
        End If
        If Not String.IsNullOrEmpty(Me.Program) Then
            strqString &= "&ProgramID=" & Me.Program
        End If
        If Not String.IsNullOrEmpty(Me.House) Then
            strqString &= "&HouseID=" & Me.House
        End If
        If Not String.IsNullOrEmpty(Me.Scholarship) Then
            strqString &= "&ScholarshipID=" & Me.Scholarship
        End If
        If Not String.IsNullOrEmpty(Me.Denomination) Then
            strqString &= "&Denomination=" & Me.Denomination
        End If
        ' LevelPos writes the same key as Level. If both lists have a selection, the array holds
        ' two "LevelID=" entries, with Level's entry first.
        If Not String.IsNullOrEmpty(Me.LevelPos) Then
            strqString &= "&LevelID=" & Me.LevelPos
        End If
        If classReport Then
            strqString &= "&ClassReport=yes"
        End If
        ' Splitting on '&' with RemoveEmptyEntries drops the empty piece before the leading '&'.
        ' If no filter is set and classReport is False, the result is an empty array.
        Return strqString.Split("&".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
    End Function
    ''' <summary>
    ''' Each property below maps an empty selection to Nothing, so getqString can test every filter
    ''' the same way with String.IsNullOrEmpty.
    ''' </summary>
    Private ReadOnly Property Gender() As String
        Get
            If String.IsNullOrEmpty(Me.dopGender.SelectedValue) Then Return Nothing
            Return Me.dopGender.SelectedValue
        End Get
    End Property
    Private ReadOnly Property AcademicYear() As String
        Get
            If String.IsNullOrEmpty(Me.dopAccYear.SelectedValue) Then Return Nothing
            Return Me.dopAccYear.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Term() As String
        Get
            If String.IsNullOrEmpty(Me.dopTerm.SelectedValue) Then Return Nothing
            Return Me.dopTerm.SelectedValue
        End Get
    End Property
    Private ReadOnly Property DayBoarding() As String
        Get
            If String.IsNullOrEmpty(Me.dopDayBoarding.SelectedValue) Then Return Nothing
            Return Me.dopDayBoarding.SelectedValue
        End Get
    End Property
    Private ReadOnly Property [Class]() As String
        Get
            If String.IsNullOrEmpty(Me.dopClass.SelectedValue) Then Return Nothing
            Return Me.dopClass.SelectedValue
        End Get
    End Property
    ''' <summary>
    ''' The text is used exactly as typed, with no trimming, so a box holding only spaces still
    ''' counts as a filter.
    ''' </summary>
    Private ReadOnly Property StudentID() As String
        Get
            If String.IsNullOrEmpty(Me.txtStudentID.Text) Then Return Nothing
            Return Me.txtStudentID.Text
        End Get
    End Property
    Private ReadOnly Property Teacher() As String
        Get
            If String.IsNullOrEmpty(Me.dopTeacher.SelectedValue) Then Return Nothing
            Return Me.dopTeacher.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Subject() As String
        Get
            If String.IsNullOrEmpty(Me.dopTeacherSubject.SelectedValue) Then Return Nothing
            Return Me.dopTeacherSubject.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Status() As String
        Get
            If String.IsNullOrEmpty(Me.dopSchStatus.SelectedValue) Then Return Nothing
            Return Me.dopSchStatus.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Level() As String
        Get
            If String.IsNullOrEmpty(Me.dopSchLevel.SelectedValue) Then Return Nothing
            Return dopSchLevel.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Program() As String
        Get
            If String.IsNullOrEmpty(Me.dopSchProgram.SelectedValue) Then Return Nothing
            Return Me.dopSchProgram.SelectedValue
        End Get
    End Property
    Private ReadOnly Property House() As String
        Get
            If String.IsNullOrEmpty(Me.dopSchHouse.SelectedValue) Then Return Nothing
            Return Me.dopSchHouse.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Scholarship() As String
        Get
            If String.IsNullOrEmpty(Me.dopSchScholarship.SelectedValue) Then Return Nothing
            Return Me.dopSchScholarship.SelectedValue
        End Get
    End Property
    Private ReadOnly Property Denomination() As String
        Get
            If String.IsNullOrEmpty(Me.dopSchDenom.SelectedValue) Then Return Nothing
            Return Me.dopSchDenom.SelectedValue
        End Get
    End Property
    Private ReadOnly Property LevelPos() As String
        Get
            If String.IsNullOrEmpty(Me.dopLevelPos.SelectedValue) Then Return Nothing
            Return Me.dopLevelPos.SelectedValue
        End Get
    End Property
    ''' <summary>
    ''' This button sends the same report name and the same filter set as the two buttons that
    ''' follow.
    ''' </summary>
    Protected Sub lbtnClassLstrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("ClassList", qString)
    End Sub
    ''' <summary>
    ''' Produces the same output as lbtnClassLstrpt_Click.
    ''' </summary>
    Protected Sub lbtnSchClassList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("ClassList", qString)
    End Sub
    ''' <summary>
    ''' Like most report buttons, this sends every current filter, and the report decides which of
    ''' them to use.
    ''' </summary>
    Protected Sub lbtnTeacherClass_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("ClassTeacher", qString)
    End Sub
    Protected Sub lbtnTeacherSubjects_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("TeacherSubjects", qString)
    End Sub
    Protected Sub lbtnSchStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdStatus", qString)
    End Sub
    Protected Sub lbtnschLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdLevel", qString)
    End Sub
    Protected Sub lbtnSchProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdPrograms", qString)
    End Sub
    Protected Sub lbtnSchHouse_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdHouse", qString)
    End Sub
    Protected Sub lbtnSchScholraship_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdScholarship", qString)
    End Sub
    Protected Sub lbtnSchDenom_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdDenomination", qString)
    End Sub
    Protected Sub lbtnTeacherDemo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("TeacherDemo", qString)
    End Sub
    ''' <summary>
    ''' Sends the "ClassList" report name with the usual filters.
    ''' </summary>
    Protected Sub lbtnStdClassHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("ClassList", qString)
    End Sub
    ''' <summary>
    ''' Sends the same report and filters as lbtnSchStatus_Click.
    ''' </summary>
    Protected Sub lbtnstdStatusHis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdStatus", qString)
    End Sub
    Protected Sub lbtnStdAsessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("StdAssessment", qString)
    End Sub
    ''' <summary>
    ''' The terminal report is opened only when a class is chosen. Otherwise the user sees a message
    ''' and no report opens.
    ''' </summary>
    Protected Sub lbtnstdTerminalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not String.IsNullOrEmpty(Me.dopClass.SelectedValue) Then
            Dim qString() As String = getqString(False)
            Utilities.Alert.ShowReport("StdTerminalReport", qString)
        Else
            Utilities.Alert.Show("Please select class First!")
        End If
    End Sub
    ''' <summary>
    ''' Same class check as the student terminal report, but it passes True so the filters carry
    ''' "ClassReport=yes" to the same report.
    ''' </summary>
    Protected Sub lbtnClassTermnalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not String.IsNullOrEmpty(Me.dopClass.SelectedValue) Then
            Dim qString() As String = getqString(True)
            Utilities.Alert.ShowReport("StdTerminalReport", qString)
        Else
            Utilities.Alert.Show("Please select class First!")
        End If
    End Sub
    Protected Sub lbtnTeacherAssessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("SubjectAssessment", qString)
    End Sub
    Protected Sub lbtnClassAssessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("ClassAssessment", qString)
    End Sub
    Protected Sub lbtnClassPositionsRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("ClassPos", qString)
    End Sub
    ''' <summary>
    ''' The level filter for this report normally comes from dopLevelPos, which getqString writes as
    ''' LevelID.
    ''' </summary>
    Protected Sub lbtnLevelPos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("LevelPos", qString)
    End Sub
    Protected Sub lbtnstdAcaRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Sends all current filters to the "CurrentStudents" report, the same way as the other list
    ''' reports.
    ''' </summary>
    Protected Sub lbtnSchCurrentStudents_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Utilities.Alert.ShowReport("CurrentStudents", qString)
    End Sub
End Class

' Report launcher in which dropdowns and a student ID box act as filters; every list except
' denominations is scoped to the signed-in user's school. Each report link turns the filled
' filters into "Key=Value" strings through getqString and hands them, with a report name, to
' Alert.ShowReport. Choosing a year reloads its terms, teachers and teacher subjects, and choosing
' a teacher reloads that teacher's subjects. Entering a student ID preselects the class and the
' dopDayBoarding choice from the student's record for the chosen term.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Class myRecords_Reports_Default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Properties"
    ''' <summary>
    ''' Every property in this region follows one pattern: an empty selection or text yields
    ''' Nothing, which getqString treats as no filter.
    ''' </summary>
    Private ReadOnly Property Gender() As String
        Get
            If String.IsNullOrEmpty(dopGender.SelectedValue) Then
                Return Nothing
            Else
                Return dopGender.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property AcademicYear() As String
        Get
            If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
                Return Nothing
            Else
                Return dopAccYear.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Term() As String
        Get
            If String.IsNullOrEmpty(dopTerm.SelectedValue) Then
                Return Nothing
            Else
                Return dopTerm.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property DayBoarding() As String
        Get
            If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
                Return Nothing
            Else
                Return dopDayBoarding.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property [Class]() As String
        Get
            If String.IsNullOrEmpty(dopClass.SelectedValue) Then
                Return Nothing
            Else
                Return dopClass.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property StudentID() As String
        Get
            ' Comes from the text box as typed rather than from a loaded list.
            If String.IsNullOrEmpty(txtStudentID.Text) Then
                Return Nothing
            Else
                Return txtStudentID.Text
            End If
        End Get
    End Property
    Private ReadOnly Property Teacher() As String
        Get
            If String.IsNullOrEmpty(dopTeacher.SelectedValue) Then
                Return Nothing
            Else
                Return dopTeacher.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Subject() As String
        Get
            If String.IsNullOrEmpty(dopTeacherSubject.SelectedValue) Then
                Return Nothing
            Else
                Return dopTeacherSubject.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Status() As String
        Get
            If String.IsNullOrEmpty(dopSchStatus.SelectedValue) Then
                Return Nothing
            Else
                Return dopSchStatus.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Level() As String
        Get
            If String.IsNullOrEmpty(dopSchLevel.SelectedValue) Then
                Return Nothing
            Else
                Return dopSchLevel.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Program() As String
        Get
            If String.IsNullOrEmpty(dopSchProgram.SelectedValue) Then
                Return Nothing
            Else
                Return dopSchProgram.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property House() As String
        Get
            If String.IsNullOrEmpty(dopSchHouse.SelectedValue) Then
                Return Nothing
            Else
                Return dopSchHouse.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Dorm() As String
        Get
            If String.IsNullOrEmpty(dopSchDorm.SelectedValue) Then
                Return Nothing
            Else
                Return dopSchDorm.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property Scholarship() As String
        Get
            If String.IsNullOrEmpty(dopSchScholarship.SelectedValue) Then
                Return Nothing
            Else
                Return dopSchScholarship.SelectedValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' Unlike the others, the selected value is passed through FieldNames.DenominationName, and
    ''' that result is what goes into the Denomination pair.
    ''' </summary>
    Private ReadOnly Property Denomination() As String
        Get
            If String.IsNullOrEmpty(dopSchDenom.SelectedValue) Then
                Return Nothing
            Else
                Return FieldNames.DenominationName(dopSchDenom.SelectedValue)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reads a second list loaded from the same class-category query as Level, and is sent under
    ''' the same LevelID key.
    ''' </summary>
    Private ReadOnly Property LevelPos() As String
        Get
            If String.IsNullOrEmpty(dopLevelPos.SelectedValue) Then
                Return Nothing
            Else
                Return dopLevelPos.SelectedValue
            End If
        End Get
    End Property
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombos()
        End If
    End Sub
    Private Sub loadCombos()
        Dim strCmdAcademic As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & _
        New GetUser().SchoolID & "' ORDER BY IsCurrent DESC"
        ' Classes are listed in their sortIndex order.
        Dim strCmdClass As String = "select ClassID,ClassName from velveria.Classes " & _
        " Where SchoolID = '" & New GetUser().SchoolID & "' Order By sortIndex"
        ' The default status is listed first.
        Dim strCmdStatus As String = "select StatusID, StatusName from velveria.StudentStatusSetup where SchoolID = '" & _
        New GetUser().SchoolID & "' ORDER BY IsDefault DESC"
        Dim strCmdLevel As String = "select c.CategoryID,c.Description from velveria.ClassCategory c where c.SchoolID = '" & New GetUser().SchoolID & "'"
        Dim strCmdProgram As String = "select ProgramID,ProgramName from velveria.EduPrograms Where SchoolID = '" & New GetUser().SchoolID & "'"
        Dim strCmdHouse As String = "select DormID,Dormitory from velveria.Dormitory Where SchoolID = '" & New GetUser().SchoolID & "'"
        Dim strCmdScholarsh As String = "select s.ScholarshipID,s.Name from velveria.Scholarships s Where s.SchoolID = '" & _
        New GetUser().SchoolID & "'"
        ' Joined to its religion and sorted by religion order, then denomination order, with no
        ' school filter.
        Dim strCmdDenomination As String = "select de.Denomination, de.ID from velveria.Denomination de " & _
        " Inner Join velveria.Religion re ON de.RelID = re.ID Order By re.SortOrder, de.SortOrder"

        'LOAD Combos
        Dim utility As New Utils
        ' The year list arrives current-first, so its first entry is the default until
        ' setCurrentAccYear adjusts it.
        utility.PopulateCombos(dopAccYear, strCmdAcademic)
        utility.PopulateCombos(dopClass, strCmdClass)
        utility.PopulateCombos(dopSchStatus, strCmdStatus)
        utility.PopulateCombos(dopSchLevel, strCmdLevel)
        utility.PopulateCombos(dopSchProgram, strCmdProgram)
        utility.PopulateCombos(dopSchHouse, strCmdHouse)
        ' House and dorm lists are both filled from the dormitory query, and the level-position
        ' list below reuses the level query.
        utility.PopulateCombos(dopSchDorm, strCmdHouse)
        utility.PopulateCombos(dopSchScholarship, strCmdScholarsh)
        utility.PopulateCombos(dopSchDenom, strCmdDenomination)
        utility.PopulateCombos(dopLevelPos, strCmdLevel)

        'Set default values
        setCurrentAccYear()
        ' Runs after setCurrentAccYear, because both this and fillTeachers build their queries
        ' from the year dropdown's selected value.
        fillTerm()
        fillTeachers()
    End Sub
    Private Sub fillTeachers()
        Dim utilities As New Utils
        ' The distinct keyword collapses repeated teacher ID and name pairs for the year into one
        ' entry each.
        Dim strCmdTeacher As String = " select distinct TeacherID,TeacherName from velveria.TeacherSubjects " & _
                                      " Where SchoolID = '" & New GetUser().SchoolID & "' and YearID='" & _
                                      dopAccYear.SelectedValue & "' Order By TeacherName"
        ' Rebuilt from scratch with a "-Choose-" entry of empty value on top. By default no
        ' teacher filter is sent, and picking a real teacher changes the selection.
        dopTeacher.Items.Clear()
        Dim item As New ListItem("-Choose-", "")
        dopTeacher.Items.Add(item)
        utilities.PopulateCombos(dopTeacher, strCmdTeacher)
    End Sub
    Private Sub fillTerm()
        ' Terms of the selected year, with the current term first and the rest in sortIndex order.
        Dim cmdText As String = " Select TermID,TermName from velveria.Term where YearID='" & dopAccYear.SelectedValue & _
                                "' and SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent DESC, sortIndex"
        Dim utilities As New Utils
        utilities.PopulateCombos(dopTerm, cmdText)
    End Sub
    Private Sub setCurrentAccYear()
        Try
            ' Setting SelectedValue to a value missing from the list throws. The catch keeps the
            ' first-listed year, which the query already orders current-first.
            dopAccYear.SelectedValue = New VelveRia.Classes.Utilities.school(New GetUser().SchoolID).getCurrentAccYear()
        Catch
        End Try
    End Sub

    Protected Sub ltbnStdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim StudentNo As String = txtStudentID.Text
        Dim qstr(0) As String
        ' Sends only the typed student number, under StdID; the other filters and getqString are
        ' not used for this report.
        qstr(0) = "StdID=" & StudentNo
        Alert.ShowReport("StudentDemo", qstr)
    End Sub

    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Order matters: fillTeachers rebuilds the teacher list before fillTeacherSubjects reads
        ' its selection, so the subjects follow the teacher list as it stands after the year
        ' change.
        fillTerm()
        fillTeachers()
        fillTeacherSubjects()
    End Sub
    Private Sub fillTeacherSubjects()
        ' Subjects the selected teacher teaches in the selected year, found through the
        ' course-teacher links for this school.
        Dim cmdText As String = " select  distinct s.SubjectID,s.SubjectName from velveria.CoursesTeachers ct " & _
                                "inner join velveria.Subjects s on s.SubjectID=ct.Course_ID " & _
                                "where ct.Teacher_ID='" & dopTeacher.SelectedValue & "' and Year_ID= '" & _
                                dopAccYear.SelectedValue & "'  and ct.School_ID = '" & New GetUser().SchoolID & "'"
        Dim utility As New Utils
        utility.PopulateCombos(dopTeacherSubject, cmdText)
    End Sub

    Protected Sub dopTeacher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A teacher change refreshes only the subject list; terms and teachers stay as they are.
        fillTeacherSubjects()
    End Sub

    Protected Sub lbtnSchAdmisionList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        ' The admission list gets getqString(False), as does every link except the class terminal
        ' report.
        Alert.ShowReport("AdmissionList", qstr)
    End Sub
    Private Function getqString(ByVal classReport As Boolean) As String()
        ' Each non-empty filter appends "&Key=Value", and the split on '&' with empty entries
        ' removed turns the string into one "Key=Value" element per filter. For example, Gender
        ' "F" and ClassID "12" give "&Gender=F&ClassID=12", returned as {"Gender=F",
        ' "ClassID=12"}. With no filters and classReport False, the array is empty.
        Dim qstr As String = ""

        If Not String.IsNullOrEmpty(Gender) Then
            qstr &= "&Gender=" & Gender
        End If
        If Not String.IsNullOrEmpty(AcademicYear) Then
            qstr &= "&YearID=" & AcademicYear
        End If
        If Not String.IsNullOrEmpty(Term) Then
            qstr &= "&TermID=" & Term
        End If
        If Not String.IsNullOrEmpty(DayBoarding) Then
            qstr &= "&Boarding=" & DayBoarding
        End If
        If Not String.IsNullOrEmpty([Class]) Then
            qstr &= "&ClassID=" & [Class]
        End If
        If Not String.IsNullOrEmpty(StudentID) Then
            qstr &= "&StudentID=" & StudentID
        End If
        If Not String.IsNullOrEmpty(Teacher) Then
            qstr &= "&TeacherID=" & Teacher
        End If
        If Not String.IsNullOrEmpty(Subject) Then
            qstr &= "&SubjectID=" & Subject
        End If
        If Not String.IsNullOrEmpty(Status) Then
            qstr &= "&StatusID=" & Status
        End If
        If Not String.IsNullOrEmpty(Level) Then
            qstr &= "&LevelID=" & Level
        End If
        If Not String.IsNullOrEmpty(Program) Then
            qstr &= "&ProgramID=" & Program
        End If
        If Not String.IsNullOrEmpty(House) Then
            qstr &= "&HouseID=" & House
        End If
        ' House and Dorm both emit HouseID, so with both chosen the array holds two HouseID
        ' entries, the house first.
        If Not String.IsNullOrEmpty(Dorm) Then
            qstr &= "&HouseID=" & Dorm
        End If
        If Not String.IsNullOrEmpty(Scholarship) Then
            qstr &= "&ScholarshipID=" & Scholarship
        End If
        If Not String.IsNullOrEmpty(Denomination) Then
            qstr &= "&Denomination=" & Denomination
        End If
        ' LevelPos also emits LevelID, placed after any LevelID from Level.
        If Not String.IsNullOrEmpty(LevelPos) Then
            qstr &= "&LevelID=" & LevelPos
        End If
        ' Only the class terminal report passes True, adding ClassReport=yes as the last element.
        If classReport Then
            qstr = qstr & "&ClassReport=" & "yes"
        End If
        Return qstr.Split("&".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' From here on, each link handler differs only in the report name it opens. Only the two
    ''' terminal reports check that a filter is set.
    ''' </summary>
    Protected Sub lbtnClassLstrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("ClassList", qstr)
    End Sub

    ''' <summary>
    ''' Opens the same ClassList report with the same filters as lbtnClassLstrpt_Click, and
    ''' lbtnStdClassHistory_Click does too.
    ''' </summary>
    Protected Sub lbtnSchClassList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("ClassList", qstr)
    End Sub

    Protected Sub lbtnTeacherClass_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("ClassTeacher", qstr)
    End Sub

    Protected Sub lbtnTeacherSubjects_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("TeacherSubjects", qstr)
    End Sub

    ''' <summary>
    ''' StdStatus is also opened by lbtnstdStatusHis_Click with identical arguments.
    ''' </summary>
    Protected Sub lbtnSchStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdStatus", qstr)
    End Sub

    Protected Sub lbtnschLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdLevel", qstr)
    End Sub

    Protected Sub lbtnSchProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdPrograms", qstr)
    End Sub

    Protected Sub lbtnSchHouse_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdHouse", qstr)
    End Sub

    Protected Sub lbtnSchScholraship_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdScholarship", qstr)
    End Sub

    Protected Sub lbtnSchDenom_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdDenomination", qstr)
    End Sub

    Protected Sub lbtnTeacherDemo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("TeacherDemo", qstr)
    End Sub

    Protected Sub lbtnStdClassHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("ClassList", qstr)
    End Sub

    Protected Sub lbtnstdStatusHis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdStatus", qstr)
    End Sub

    Protected Sub lbtnStdAsessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdAssessment", qstr)
    End Sub

    Protected Sub lbtnstdTerminalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The student terminal report requires a class; without one, the user only gets a prompt.
        If Not String.IsNullOrEmpty(dopClass.SelectedValue) Then
            Dim qstr As String() = getqString(False)
            Alert.ShowReport("StdTerminalReport", qstr)
        Else
            Alert.Show("Please select class First!")
        End If
    End Sub

    Protected Sub lbtnClassTermnalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not String.IsNullOrEmpty(dopClass.SelectedValue) Then
            ' Same class check, but getqString(True) appends ClassReport=yes, which is the only
            ' difference from the student version above.
            Dim qstr As String() = getqString(True)
            Alert.ShowReport("StdTerminalReport", qstr)
        Else
            Alert.Show("Please select class First!")
        End If
    End Sub

    Protected Sub lbtnTeacherAssessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("SubjectAssessment", qstr)
    End Sub

    Protected Sub lbtnClassAssessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("ClassAssessment", qstr)
    End Sub

    Protected Sub lbtnClassPositionsRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("ClassPos", qstr)
    End Sub

    Protected Sub lbtnLevelPos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        ' LevelID here may come from the Level list, the level-position list, or both.
        Alert.ShowReport("LevelPos", qstr)
    End Sub

    Protected Sub lbtnstdAcaRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Protected Sub lbtnSchCurrentStudents_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("CurrentStudents", qstr)
    End Sub

    Protected Sub txtStudentID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Looks up the typed student's class record for the selected term in this school.
        Dim stdClass As New StudentClasses
        stdClass.SchoolID = New GetUser().SchoolID
        stdClass.StudentID = txtStudentID.Text
        stdClass.TermID = dopTerm.SelectedValue
        Dim stdClasses() As StudentClasses
        stdClasses = StudentClasses.Search(stdClass)
        ' The first record found sets the class. dopDayBoarding goes to index 2 when that record
        ' has a DormID and to index 1 otherwise. With no record, both lists go back to index 0.
        If stdClasses.Length > 0 Then
            dopClass.SelectedValue = stdClasses(0).ClassID
            If Not String.IsNullOrEmpty(stdClasses(0).DormID) Then
                dopDayBoarding.SelectedIndex = 2
            Else
                dopDayBoarding.SelectedIndex = 1
            End If
        Else
            dopClass.SelectedIndex = 0
            dopDayBoarding.SelectedIndex = 0
        End If
    End Sub

    Protected Sub lbtnStaffList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StaffList", qstr)
    End Sub

    Protected Sub lbtnSchDorm_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("StdDorm", qstr)
    End Sub

    Protected Sub lbtnGuardAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("gAddr", qstr)
    End Sub


    Protected Sub lbtnClassPerform_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("clPerf", qstr)
    End Sub

    Protected Sub lbtnStdTranscript_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' StudentID is included only when the ID box holds text; otherwise the array carries just
        ' the other filters.
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("stdTrans", qstr)
    End Sub

    Protected Sub lbtnStdProg_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("stdProg", qstr)
    End Sub

    Protected Sub lbtnNonTe_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("NonTStaf", qstr)
    End Sub

    Protected Sub lbtnStats_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qstr As String() = getqString(False)
        Alert.ShowReport("Stats", qstr)
    End Sub
End Class

' Lets a teacher choose one of their classes, a subject and an exam type, enter a mark per student
' in a grid, save the marks and then confirm them. On the first request Page_Load fills the class,
' year and term lists, and changing the class refills the subject and exam type lists. Continue
' locks the three selections and binds the grid through fillData. Saving a single row or all rows
' goes through saveAssessment, which inserts or updates. Confirm runs three TerminalReportManager
' steps in a fixed order.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Public Class myTeacher_Classes_Assessment
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


#Region " Web Form Designer Generated Code "

    Protected hdnStudentID As System.Web.UI.WebControls.HiddenField
    Protected hdnClassID As System.Web.UI.WebControls.HiddenField
    Protected lblError As System.Web.UI.WebControls.Label
    Protected pnlError As System.Web.UI.WebControls.Panel
    Protected Label2 As System.Web.UI.WebControls.Label
    Protected dopClass As System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator2 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label1 As System.Web.UI.WebControls.Label
    Protected dopSubject As System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label3 As System.Web.UI.WebControls.Label
    Protected dopExamType As System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator3 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected drpCurrentAcademicYear As System.Web.UI.WebControls.DropDownList
    Protected drpCurrentTerm As System.Web.UI.WebControls.DropDownList
    Protected lblBeginDate As System.Web.UI.WebControls.Label
    Protected bdpDate As BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnContinue As System.Web.UI.WebControls.Button
    Protected pnlClassDetails As System.Web.UI.WebControls.Panel
    Protected grdAssessment As System.Web.UI.WebControls.GridView
    Protected btnSubmitAll As System.Web.UI.WebControls.Button
    Protected btnConfirm As System.Web.UI.WebControls.Button
    Protected pnlAssessment As System.Web.UI.WebControls.Panel

#End Region

    ''' <summary>
    ''' Set by saveAssessment whenever a save throws. btnSubmitAll_Click resets it before its loop
    ''' and checks it afterwards, so one bad row suppresses the success alert and the refresh.
    ''' </summary>
    Private saveFailed As Boolean

    ''' <summary>
    ''' Shadows the base member to give typed access to the current context's profile.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Put user code to initialize the page here
        If Not IsPostBack Then
            ' Runs only on the first request, so postbacks do not repopulate the lists and reset
            ' the teacher's selections.
            loadCombo()
        End If
    End Sub

    Private Sub loadCombo()
        Dim query As String
        Dim year As String
        Dim term As String
        ' Lists only classes that the current teacher is assigned to in this school. Single quotes
        ' in the IDs are doubled before being placed in the SQL literal, so ab'c becomes ab''c.
        query = " Select  distinct c.ClassID,c.ClassName from velveria.Classes c inner join velveria.CurrentTeachers t on t.Class_ID=c.ClassID  where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "' and t.Teacher_ID='" & Replace(New GetUser().GetCurrent(), "'", "''") & "'"
        ' The year and term lists hold only rows flagged current for the school. The selected term
        ' scopes both the grid query and every saved mark.
        year = " Select YearID,AcademicYear from velveria.SchoolYear where IsCurrent='True' and SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        term = " Select TermID,TermName from velveria.Term where IsCurrent='True' and SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim ut As New Utils
        ut.PopulateCombos(Me.dopClass, query)
        ut.PopulateCombos(Me.drpCurrentAcademicYear, year)
        ut.PopulateCombos(Me.drpCurrentTerm, term)
    End Sub

    Private Sub fillData()
        Dim mgr As New ClassesManager
        Dim dt As DataTable
        ' The grid rows are filtered by the selected class, exam type, subject and term.
        dt = mgr.getAssessment(Me.dopClass.SelectedValue(), Me.dopExamType.SelectedValue, Me.dopSubject.SelectedValue, Me.drpCurrentTerm.SelectedValue)
        Me.grdAssessment.DataSource = dt
        Me.grdAssessment.DataBind()
        ' When the query returns no rows, neither button is shown here.
        If dt.Rows.Count > 0 Then
            Dim trMngr As New TerminalReportManager
            ' Once marks for this class, term and subject are confirmed, the fifth grid column is
            ' hidden and the buttons are left as they are. Otherwise Submit All and Confirm become
            ' visible.
            If (trMngr.IsConfirmed(Me.dopClass.SelectedValue(), Me.drpCurrentTerm.SelectedValue, Me.dopSubject.SelectedValue)) Then
                Me.grdAssessment.Columns(4).Visible = False
            Else
                Me.btnSubmitAll.Visible = True
                Me.btnConfirm.Visible = True
            End If
        End If
    End Sub

    Private Sub fillSubjects()
        ' Lists subjects that are both linked to the class and taught by the current teacher in
        ' that class.
        Dim query As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID inner join velveria.CurrentTeachers t on t.Course_ID=c.SubjectID and t.Class_ID=c.ClassID where c.ClassID='" & Replace(dopClass.SelectedValue, "'", "''") & "' and c.SchoolID = '" & _
            Replace(New GetUser().SchoolID, "'", "''") & "' and t.Teacher_ID='" & Replace(New GetUser().GetCurrent(), "'", "''") & "'"
        ' Exam types reach the class through its category and class group. They are not filtered
        ' by teacher.
        Dim examQuery As String = "select e.ExamTypeID,e.ExamType from velveria.ExamTypes e inner join velveria.ClassGroups g on g.GroupID=e.ClassGroupID inner join  velveria.ClassCategory t on t.GroupID=g.GroupID inner join velveria.Classes c on c.CategoryID=t.CategoryID where c.ClassID='" & Replace(dopClass.SelectedValue, "'", "''") & "' and c.SchoolID = '" & _
            Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim ut As New Utils
        ' Clearing first means neither list still holds entries from the previously selected class
        ' before it is repopulated.
        dopSubject.Items.Clear()
        ut.PopulateCombos(Me.dopSubject, query)
        dopExamType.Items.Clear()
        ut.PopulateCombos(Me.dopExamType, examQuery)
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillSubjects()
    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Locking these lists keeps the filters that saveAssessment and btnConfirm_Click read in
        ' line with the rows shown in the grid.
        dopClass.Enabled = False
        dopSubject.Enabled = False
        dopExamType.Enabled = False
        fillData()
    End Sub

    Protected Sub grdAssessment_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' Moves to the requested page and reloads the data for it through fillData.
        grdAssessment.PageIndex = e.NewPageIndex
        fillData()
        grdAssessment.DataBind()
    End Sub

    Protected Sub grdAssessment_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        ' DataKeys value 0 is the assessment ID and value 1 is the student ID. The grid's Select
        ' command acts as a per-row save, and the following fillData reload shows any newly
        ' generated ID.
        Dim AssessmentID As String = grdAssessment.DataKeys(e.NewSelectedIndex).Values(0).ToString()
        Dim StudentID As String = grdAssessment.DataKeys(e.NewSelectedIndex).Values(1).ToString
        Dim txtMarks As TextBox = CType(grdAssessment.Rows(e.NewSelectedIndex).FindControl("txtMarks"), TextBox)
        saveAssessment(AssessmentID, StudentID, txtMarks)
        fillData()
    End Sub

    Private Sub saveAssessment(ByVal AssessmentID As String, ByVal StudentID As String, ByVal txtMarks As TextBox)
        Try
            Dim SchoolID As String = New GetUser().SchoolID
            Dim obj As New ClassAssessments
            obj.SchoolID = SchoolID
            obj.StudentID = StudentID
            obj.ExamTypeID = Me.dopExamType.SelectedValue
            obj.ClassID = Me.dopClass.SelectedValue
            obj.SubjectID = Me.dopSubject.SelectedValue
            obj.TermID = Me.drpCurrentTerm.SelectedValue
            ' Double.Parse throws on a blank or non-numeric mark, for example "" or "abc", while
            ' "12.5" parses. A throw skips this row, sets saveFailed and shows the alert below.
            obj.Mark = Double.Parse(txtMarks.Text)
            ' The same picker date is stored on every row saved in this request.
            obj.AssessmentDate = bdpDate.SelectedDate
            ' An empty assessment ID means the student has no stored mark yet, so a new ID with
            ' prefix "AS" is generated and the row is inserted. Otherwise the existing record is
            ' updated.
            If (String.IsNullOrEmpty(AssessmentID)) Then
                Dim gen As New GenerateID("AS", "", "ClassAssessments", "AssessmentID", 3, 8)
                obj.AssessmentID = gen.getID(5, "velveria")
                obj.Insert()
            Else
                obj.AssessmentID = AssessmentID
                obj.Update()
            End If
        Catch
            saveFailed = True
            Alert.Show("Invalid Entry! Please check and try again")
        End Try
    End Sub

    Protected Sub btnSubmitAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim AssessmentID As String = Nothing
        Dim StudentID As String = Nothing
        Dim txtMarks As TextBox = Nothing

        saveFailed = False
        ' Each row is saved on its own, so a failure does not stop later rows. Rows holds only the
        ' current grid page, so only those marks are submitted.
        For i = 0 To grdAssessment.Rows.Count - 1
            AssessmentID = grdAssessment.DataKeys(i).Values(0).ToString()
            StudentID = grdAssessment.DataKeys(i).Values(1).ToString
            txtMarks = CType(grdAssessment.Rows(i).FindControl("txtMarks"), TextBox)
            saveAssessment(AssessmentID, StudentID, txtMarks)
        Next
        If Not saveFailed Then
            Alert.Show("All Marks Submited!")
            ' The REFRESH header reloads the page after one second, which brings back the unlocked
            ' initial selection lists.
            Response.AddHeader("REFRESH", "1, url='Assessment.aspx'")
        End If
    End Sub

    Protected Sub btnConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim trMngr As New TerminalReportManager
        ' Runs three steps in order: the summary, then subject positions, then level positions.
        ' Each step runs only if the previous one returned True. A failure at any stage shows the
        ' same error and stops there, and nothing here undoes the steps that already succeeded.
        If trMngr.SaveAssessmentSummary(Me.dopClass.SelectedValue(), Me.drpCurrentTerm.SelectedValue, Me.dopSubject.SelectedValue) Then
            If trMngr.generateSubjectPositions(Me.dopClass.SelectedValue(), Me.drpCurrentTerm.SelectedValue, Me.dopSubject.SelectedValue) Then
                If trMngr.generateLevelPositions(Me.dopClass.SelectedValue(), Me.drpCurrentTerm.SelectedValue, Me.dopSubject.SelectedValue) Then
                    Alert.Show("All Marks Confirmed!")
                    Response.AddHeader("REFRESH", "1, url='Assessment.aspx'")
                Else
                    Alert.Show("Error! Marks could not be confirmed!")
                End If
            Else
                Alert.Show("Error! Marks could not be confirmed!")
            End If
        Else
            Alert.Show("Error! Marks could not be confirmed!")
        End If
    End Sub
End Class

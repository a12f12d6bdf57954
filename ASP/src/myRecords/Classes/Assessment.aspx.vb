' Lets a user choose a class, subject, exam type, academic year and term, shows the matching
' assessment rows in a grid, and saves each student's mark. On the first request Page_Load fills
' the class, year and term lists. Changing the class refills subjects and exam types, and changing
' the year refills terms. Continue locks those choices and binds the grid through fillData.
' Selecting a row or Submit All sends rows to saveAssessment, which inserts or updates one record
' per row and raises the shared saveFailed flag on error. Confirm runs three report steps in order
' and calls releaseAssessment if any of them fails.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls.DropDownList
Imports System.Web.UI.WebControls

Public Class myRecords_Classes_Assessment
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set by saveAssessment when a row cannot be parsed or saved, and read by btnSubmitAll_Click
    ''' after its loop to decide whether to report success. A new page instance is built for each
    ''' request, so the flag starts False on every postback.
    ''' </summary>
    Private saveFailed As Boolean

    Protected WithEvents hdnStudentID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents hdnClassID As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents lblError As Global.System.Web.UI.WebControls.Label
    Protected WithEvents pnlError As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents Label2 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents dopClass As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents Label1 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents dopSubject As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents dopExamType As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents drpCurrentAcademicYear As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents drpCurrentTerm As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents lblBeginDate As Global.System.Web.UI.WebControls.Label
    Protected WithEvents bdpDate As Global.BasicFrame.WebControls.BasicDatePicker
    Protected WithEvents RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents btnContinue As Global.System.Web.UI.WebControls.Button
    Protected WithEvents pnlClassDetails As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents grdAssessment As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnSubmitAll As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnConfirm As Global.System.Web.UI.WebControls.Button
    Protected WithEvents pnlAssessment As Global.System.Web.UI.WebControls.Panel

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The lists are filled only on the first request; on postbacks the dropdowns keep their
        ' items and selections through view state, and refilling them here would reset the user's
        ' choices.
        If Not IsPostBack Then

            loadCombo()

        End If
    End Sub

    Private Sub loadCombo()
        Dim sqlClass As String
        Dim sqlAcademicYear As String
        ' Ordering by IsCurrent descending puts the current academic year first in the list.
        sqlAcademicYear = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent desc"
        sqlClass = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & New GetUser().SchoolID & "'"

        Dim pop As New Utils

        pop.PopulateCombos(dopClass, sqlClass)
        pop.PopulateCombos(drpCurrentAcademicYear, sqlAcademicYear)

        ' Terms are filtered by the selected year, so this must run after the year list has been
        ' populated.
        fillTerm()

    End Sub

    Private Sub fillTerm()

        Dim objUtils As New Utils

        ' Single quotes in the selected year are doubled so the value stays inside the SQL string
        ' literal; the current term is listed first.
        Dim sql As String = " Select TermID,TermName from velveria.Term where  YearID= '" & drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent desc"



        objUtils.PopulateCombos(drpCurrentTerm, sql)

    End Sub

    ''' <summary>
    ''' Reads the class, exam type, subject and term selections, binds the matching assessments to
    ''' the grid and then sets controls from the confirmation state. With no rows, neither the
    ''' column nor the buttons are changed.
    ''' </summary>
    Private Sub fillData()

        Dim objClasses As New ClassesManager

        Dim dt As DataTable = objClasses.getAssessment(dopClass.SelectedValue, dopExamType.SelectedValue, dopSubject.SelectedValue, drpCurrentTerm.SelectedValue)

        grdAssessment.DataSource = dt
        grdAssessment.DataBind()

        If dt.Rows.Count > 0 Then

            ' For a class, term and subject that are already confirmed, grid column index 4 is
            ' hidden and the submit and confirm buttons are not shown by this method; otherwise
            ' both buttons are made visible.
            If New TerminalReportManager().IsConfirmed(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue) Then

                grdAssessment.Columns(4).Visible = False

            Else

                btnSubmitAll.Visible = True
                btnConfirm.Visible = True

            End If

        End If
    End Sub

    Private Sub fillSubjects()

        ' Subjects are those linked to the chosen class through ClassSubject.
        Dim subSQL As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s " & _
                               "inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID " & _
                               "where c.ClassID='" & dopClass.SelectedValue.Replace("'", "''") & "' and c.SchoolID = '" & New GetUser().SchoolID & "'"

        ' Exam types are reached by chaining the class to its category, the category to its group
        ' and the group to its exam types.
        Dim examSQL As String = "select e.ExamTypeID,e.ExamType from velveria.ExamTypes e " & _
                                  "inner join velveria.ClassGroups g on g.GroupID=e.ClassGroupID " & _
                                  "inner join  velveria.ClassCategory t on t.GroupID=g.GroupID " & _
                                  "inner join velveria.Classes c on c.CategoryID=t.CategoryID where c.ClassID='" & _
                                  dopClass.SelectedValue.Replace("'", "''") & "' and c.SchoolID = '" & New GetUser().SchoolID & "'"


        Dim objUtils As New Utils

        ' Clearing first leaves only the newly chosen class's subjects in the list.
        dopSubject.Items.Clear()
        objUtils.PopulateCombos(dopSubject, subSQL)

        dopExamType.Items.Clear()
        objUtils.PopulateCombos(dopExamType, examSQL)
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub


    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillSubjects()
    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' The selections are locked because fillData and saveAssessment read these dropdowns again
        ' on later postbacks, so the grid and the saved marks stay tied to the same class,
        ' subject, exam type, year and term.
        dopClass.Enabled = False
        dopSubject.Enabled = False
        dopExamType.Enabled = False
        drpCurrentAcademicYear.Enabled = False
        drpCurrentTerm.Enabled = False

        fillData()

    End Sub

    Protected Sub grdAssessment_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The new page index must be set before fillData rebinds the grid, so the grid renders the
        ' requested page.
        grdAssessment.PageIndex = e.NewPageIndex
        fillData()
        grdAssessment.DataBind()
    End Sub

    Protected Sub grdAssessment_SelectedIndexChanging(ByVal sender As Object, ByVal e As GridViewSelectEventArgs)
        ' DataKeys value 0 is passed to saveAssessment as the assessment ID, which is empty for a
        ' student with no saved mark. Value 1 is the student ID.
        Dim ID As String = grdAssessment.DataKeys(e.NewSelectedIndex).Values(0).ToString
        Dim StudentID As String = grdAssessment.DataKeys(e.NewSelectedIndex).Values(1).ToString
        Dim txtMarks As TextBox = DirectCast(grdAssessment.Rows(e.NewSelectedIndex).FindControl("txtMarks"), TextBox)


        saveAssessment(ID, StudentID, txtMarks)
        ' Rebinding after the save lets a row that was just inserted show the ID it was given.
        fillData()
    End Sub

    ''' <summary>
    ''' Builds one assessment record from the current dropdown selections, the date picker and the
    ''' row's mark text. Double.Parse throws on empty or non-numeric text, for example "12.5" gives
    ''' 12.5 but "" fails. The Catch turns any failure into saveFailed plus an alert, so during
    ''' Submit All a bad row does not stop the rows after it from being saved.
    ''' </summary>
    Private Sub saveAssessment(ByVal AssessmentID As String, ByVal StudentID As String, ByVal txtMarks As TextBox)

        Try
            Dim SchoolID As String = New GetUser().SchoolID

            Dim Assessment As New VelveRia.Classes.Data.School.ClassAssessments

            Assessment.SchoolID = SchoolID
            Assessment.StudentID = StudentID
            Assessment.ExamTypeID = dopExamType.SelectedValue
            Assessment.ClassID = dopClass.SelectedValue
            Assessment.SubjectID = dopSubject.SelectedValue
            Assessment.TermID = drpCurrentTerm.SelectedValue
            Assessment.Mark = Double.Parse(txtMarks.Text)
            Assessment.AssessmentDate = bdpDate.SelectedDate

            ' An empty ID means the student has no stored record yet, so a new ID is generated and
            ' the record is inserted; otherwise the existing record is updated under its ID.
            If String.IsNullOrEmpty(AssessmentID) Then

                Dim objGen As New GenerateID("AS", "", "ClassAssessments", "AssessmentID", 3, 15)
                Assessment.AssessmentID = objGen.getID(12, "velveria")

                Assessment.Insert()

            Else

                Assessment.AssessmentID = AssessmentID
                Assessment.Update()

            End If
        Catch
            saveFailed = True
            Alert.Show("Invalid Entry! Please check and try again")
        End Try
    End Sub

    Protected Sub btnSubmitAll_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim ID As String = Nothing
        Dim StudentID As String = Nothing
        Dim txtMarks As TextBox = Nothing

        ' GridView.Rows holds only the rows of the page being shown, so with paging this saves
        ' just the current page's marks.
        For i As Integer = 0 To grdAssessment.Rows.Count - 1

            ID = grdAssessment.DataKeys(i).Values(0).ToString
            StudentID = grdAssessment.DataKeys(i).Values(1).ToString
            txtMarks = DirectCast(grdAssessment.Rows(i).FindControl("txtMarks"), TextBox)

            saveAssessment(ID, StudentID, txtMarks)

        Next

        ' The success alert and a one-second refresh to a fresh Assessment.aspx appear only when
        ' no row failed. The reload clears the locked selections.
        If Not saveFailed Then
            Alert.Show("All Marks Submited!")
            Response.AddHeader("REFRESH", "1, url='Assessment.aspx'")
        End If

    End Sub

    ''' <summary>
    ''' The three steps run in order, and each starts only if the previous one returned True. Any
    ''' failure shows which step failed and calls releaseAssessment with the same class, term and
    ''' subject.
    ''' </summary>
    Protected Sub btnConfirm_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim objReport As New TerminalReportManager

        'confirm assessment
        If objReport.SaveAssessmentSummary(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue) Then

            'generate subject positions
            If objReport.generateSubjectPositions(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue) Then

                'level positions
                If objReport.generateLevelPositions(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue) Then

                    Alert.Show("All Marks Confirmed!")
                    Response.AddHeader("REFRESH", "1, url='Assessment.aspx'")

                Else

                    Alert.Show("Error! Level Positions could not be confirmed!")

                    Dim objTm As New TerminalReportManager
                    objTm.releaseAssessment(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue)

                End If

            Else

                Alert.Show("Error! Subject Positions could not be generated!")

                Dim objTm As New TerminalReportManager
                objTm.releaseAssessment(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue)

            End If

        Else

            Alert.Show("Error! Marks could not be confirmed!")
            Dim objTm As New TerminalReportManager
            objTm.releaseAssessment(dopClass.SelectedValue, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue)

        End If

    End Sub

    ''' <summary>
    ''' Refilling the terms keeps the term list matched to the newly selected year.
    ''' </summary>
    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillTerm()
    End Sub

End Class

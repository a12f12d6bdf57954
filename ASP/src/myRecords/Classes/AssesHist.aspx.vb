' A web page for viewing and deleting students' assessment records for one class, subject and term
' in the current user's school. On first load it fills the class and academic-year lists, then
' loads terms for the selected year. Changing the year reloads the terms, and changing the class
' reloads the subjects. Submitting copies the three choices into hidden fields. Every later
' search, page change, deletion and position recalculation reads those hidden fields, not the
' dropdowns, so the grid stays tied to what was submitted even if the user changes a list
' afterwards. Deleting removes the checked students' records, rebinds the grid and then
' regenerates positions.
Imports VelveRia
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Partial Class myRecords_Classes_AssesHist
    Inherits Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lists are filled only on the first request, because refilling them on a postback would
        ' reset the user's current selections.
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub


#Region "Load DropLists"
    Private Sub loadCombo()
        Dim strClass As String = " Select ClassID,ClassName from velveria.Classes " + _
                                " where SchoolID = '" + (New Classes.Utilities.GetUser()).SchoolID + "'"
        Dim strAcademicYear As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" + _
                                        (New Classes.Utilities.GetUser()).SchoolID + "' order by IsCurrent desc"

        Dim util As New Classes.Utilities.Utils
        util.PopulateCombos(dopClass, strClass)
        util.PopulateCombos(drpCurrentAcademicYear, strAcademicYear)
        ' This must run after the year list is populated, because the term query reads the
        ' selected academic year.
        fillTerm()
    End Sub


#End Region

    Private Sub fillTerm()
        Dim util As New Classes.Utilities.Utils

        ' QuoteLiteral doubles single quotes so the selected value stays inside the SQL string
        ' literal; for example, a value of A'1 becomes A''1.
        Dim strTerm As String = " Select TermID,TermName from velveria.Term where  YearID= '" + QuoteLiteral(drpCurrentAcademicYear.SelectedValue) + "' and SchoolID = '" + _
(New Classes.Utilities.GetUser()).SchoolID + "' order by IsCurrent desc"

        util.PopulateCombos(drpCurrentTerm, strTerm)


    End Sub

    Private Sub fillSubjects()
        Dim strSubjects As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s " + _
            "inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID " + _
            "where c.ClassID='" + QuoteLiteral(dopClass.SelectedValue) + "' and c.SchoolID = '" + (New Classes.Utilities.GetUser()).SchoolID + "'"

        Dim util As New Classes.Utilities.Utils
        ' Clearing first ensures the list shows only the subjects returned for the newly chosen
        ' class.
        dopSubject.Items.Clear()
        util.PopulateCombos(dopSubject, strSubjects)
    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillSubjects()
    End Sub

    ''' <summary>
    ''' A Nothing value becomes an empty string, so the query then compares the column against ''.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then
            Return String.Empty
        End If
        Return value.Replace("'", "''")
    End Function


    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillTerm()
    End Sub

    Private Sub fillClass()
        Dim strClass As String = " Select distinct c.ClassID,c.ClassName from velveria.TeacherSubjects c " + _
           "where SchoolID = '" + (New Classes.Utilities.GetUser()).SchoolID + "' And c.YearID='" + QuoteLiteral(drpCurrentAcademicYear.SelectedValue) + "'"
        Dim util As New Classes.Utilities.Utils
        dopClass.Items.Clear()
        ' The "-" entry with an empty value sits at the top of the list, above the classes taught
        ' in the selected year.
        Dim objItem As New ListItem("-", "")
        dopClass.Items.Add(objItem)
        util.PopulateCombos(dopClass, strClass)
    End Sub

#Region "CRUD"

#Region "Fill Data"
    Private Sub FillData()
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID

        Dim obj As New VelveRia.Classes.Data.School.ClassAssessmentSummary
        obj.SchoolID = SchoolID
        obj.ClassID = hdnClassID.Value
        obj.TermID = hdnTermID.Value
        obj.SubjectID = hdnSubjectID.Value
        ' The search filter is built from the user's school and the hidden-field IDs, so the grid
        ' shows the submitted selection.
        Dim objArr() As Data.School.ClassAssessmentSummary = Data.School.ClassAssessmentSummary.Search(obj)
        grdClasslist.EmptyDataText = "No Record found!"

        grdClasslist.DataSource = objArr
        grdClasslist.DataBind()
        ' The Save button, which performs the deletion, is shown only when the grid has rows to
        ' act on.
        If objArr.Length > 0 Then
            btnSave.Visible = True
        Else
            btnSave.Visible = False
        End If
    End Sub

#End Region

    Protected Sub grd_NextPage(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' FillData rebinds from the hidden fields, so the new page shows the same selection as the
        ' previous page.
        grdClasslist.PageIndex = e.NewPageIndex

        FillData()
    End Sub


    'show the marks after selecting the class ,subject and term
    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' The choices are stored in hidden fields so that paging and deletion reuse them even if
        ' the dropdowns change later.
        hdnClassID.Value = dopClass.SelectedValue
        hdnSubjectID.Value = dopSubject.SelectedValue
        hdnTermID.Value = drpCurrentTerm.SelectedValue


        FillData()
    End Sub


    'delete checked students Assessment history
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim studentID As String

        ' Only the rows on the current grid page are checked. DataKeys and Rows share an index,
        ' and the first key value is used as the student ID.
        For intCtr As Integer = 0 To grdClasslist.Rows.Count - 1

            Dim chkSelect As CheckBox = grdClasslist.Rows(intCtr).FindControl("chkSelect")
            studentID = grdClasslist.DataKeys(intCtr).Values(0).ToString()

            If chkSelect.Checked Then
                removeAssesHist(studentID)
            End If
        Next


        ' The grid is rebound after all deletions so it shows only the remaining records, and
        ' positions are regenerated afterwards.
        FillData()

        updatePositions()
    End Sub


    Private Sub removeAssesHist(ByVal studentID As String)
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID

        Dim objSummary As New VelveRia.Classes.Data.School.ClassAssessmentSummary
        Dim objDetails As New VelveRia.Classes.Data.School.ClassAssessmentDetails
        Dim objAssesment As New VelveRia.Classes.Data.School.ClassAssessments

        objSummary.SubjectID = hdnSubjectID.Value
        objSummary.TermID = hdnTermID.Value
        objSummary.StudentID = studentID
        objSummary.ClassID = hdnClassID.Value
        objSummary.SchoolID = SchoolID

        objDetails.ClassID = hdnClassID.Value
        objDetails.StudentID = studentID
        objDetails.SubjectID = hdnSubjectID.Value
        objDetails.TermID = hdnTermID.Value
        objDetails.SchoolID = SchoolID

        ' ClassID is set here, so this matches the student's assessments for the subject and
        ' term in the selected class only.
        objAssesment.ClassID = hdnClassID.Value
        objAssesment.TermID = hdnTermID.Value
        objAssesment.StudentID = studentID
        objAssesment.SubjectID = hdnSubjectID.Value
        objAssesment.SchoolID = SchoolID

        ' Individual assessments are deleted first, then details, then the summary row, all
        ' matching the same student, class, subject, term and school.
        deleteClassAssessment(objAssesment)
        deleteDetails(objDetails)
        deleteSummary(objSummary)

    End Sub

    Private Sub deleteClassAssessment(ByVal obj As Data.School.ClassAssessments)
        ' Every record the search returns is deleted one at a time, and an empty result deletes
        ' nothing.
        For Each item As Data.School.ClassAssessments In Data.School.ClassAssessments.Search(obj)

            item.Delete()
        Next
    End Sub

    Private Sub deleteDetails(ByVal obj As Data.School.ClassAssessmentDetails)

        For Each item As Data.School.ClassAssessmentDetails In Data.School.ClassAssessmentDetails.Search(obj)

            item.Delete()
        Next
    End Sub

    Private Sub deleteSummary(ByVal obj As Data.School.ClassAssessmentSummary)
        For Each item As Data.School.ClassAssessmentSummary In Data.School.ClassAssessmentSummary.Search(obj)
            item.Delete()
        Next
    End Sub

    Private Sub updatePositions()
        Dim Manager As New Utilities.TerminalReportManager

        ' Level positions are generated only if subject positions succeed. The success alert
        ' appears only when both steps return True, and a failure shows no message.
        If Manager.generateSubjectPositions(hdnClassID.Value, hdnTermID.Value, hdnSubjectID.Value) = True Then
            'postion per subject for every student have been sucessfully generated
            If Manager.generateLevelPositions(hdnClassID.Value, hdnTermID.Value, hdnSubjectID.Value) = True Then
                Utilities.Alert.Show("Saved Succesfully!")
            End If

        End If
    End Sub


#End Region

End Class

' Lets a school user carry a class of students from a previous term into the current term. On
' first load the page fills the class, year and term lists for the user's school. Continue then
' loads the class roster from ClassesManager.getClassUpdateList into a grid whose rows each have a
' checkbox, a dorm and a scholarship. Each row goes through saveClass, either alone from the
' grid's select command or all together from Submit All. Once a roster is shown the source lists
' are locked, and Continue becomes a reload of a blank page.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.School


Partial Class myRecords_Classes_AutoAssignClass
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not IsPostBack Then
            hdnSchoolID.Value = (New GetUser).SchoolID

            loadCombo()

        End If
    End Sub

    ''' <summary>
    ''' The current year and term lists hold only rows flagged IsCurrent, while the previous-year
    ''' list holds every year of the school. fillPrevTerm runs last because it reads the
    ''' previous-year selection, which exists only after that list is filled.
    ''' </summary>
    Private Sub loadCombo()
        Dim SqlClasses As String = " Select ClassID,ClassName from velveria.Classes " & _
                                   "where SchoolID = '" & (New GetUser).SchoolID & "' Order By sortIndex"
        Dim SqlYear As String = " Select YearID,AcademicYear from velveria.SchoolYear " & _
                                  "where IsCurrent='True' and SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim SqlTerm As String = " Select TermID,TermName from velveria.Term " & _
                           "where IsCurrent='True' and SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim SqlYearAll As String = " Select YearID,AcademicYear from velveria.SchoolYear " & _
                                      "where SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim SqlTermAll As String = " Select TermID,TermName from velveria.Term " & _
                               "where SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim obj As New Utils
        obj.PopulateCombos(drpPrevAccYear, SqlYearAll)
        obj.PopulateCombos(dopClass, SqlClasses)
        obj.PopulateCombos(drpCurrentAcademicYear, SqlYear)
        obj.PopulateCombos(drpCurrentTerm, SqlTerm)

        fillPrevTerm()

    End Sub

    ''' <summary>
    ''' When the roster has at least one row, the action buttons appear and the source lists are
    ''' locked. The Continue caption also becomes "Add New", which btnContinue_Click reads as its
    ''' mode flag. With no rows nothing changes, so the user can pick again.
    ''' </summary>
    Private Sub fillData()
        Dim Classes As New ClassesManager
        Dim dttable As DataTable = Classes.getClassUpdateList(dopClass.SelectedValue, drpPrevTerm.SelectedValue, drpCurrentTerm.SelectedValue)
        grdAttendance.DataSource = dttable
        grdAttendance.DataBind()

        If dttable.Rows.Count > 0 Then
            btnSubmitAll.Visible = True
            btnMarkAll.Visible = True
            btnUnmarkAll.Visible = True
            drpPrevAccYear.Enabled = False
            drpPrevTerm.Enabled = False
            dopClass.Enabled = False
            btnContinue.Text = "Add New"

        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' In "Add New" mode a zero-second Refresh header reloads the page as a fresh request,
        ' which refills and unlocks every list.
        If btnContinue.Text = "Add New" Then
            Response.AddHeader("REFRESH", "0, url='AutoAssignClass.aspx'")
        Else
            fillData()
        End If

    End Sub

    Protected Sub grdAttendance_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The grid's data is not kept across postbacks, so the new page index is set first and
        ' then the roster is fetched again.
        grdAttendance.PageIndex = e.NewPageIndex
        fillData()
        grdAttendance.DataBind()

    End Sub

    Protected Sub grdAttendance_SelectedIndexChanging(ByVal sender As Object, ByVal e As GridViewSelectEventArgs)
        ' DataKeys value 0 is read as the student ID, so the grid's first data key must be that
        ' column.
        Dim studentID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(0).ToString()
        Dim chkPresent As CheckBox = grdAttendance.Rows(e.NewSelectedIndex).FindControl("chkPresent")
        Dim opDorm As DropDownList = grdAttendance.Rows(e.NewSelectedIndex).FindControl("drpDorm")
        Dim drpScholarship As DropDownList = grdAttendance.Rows(e.NewSelectedIndex).FindControl("drpScholarship")

        Dim boolSave As Boolean = saveClass(studentID, chkPresent, opDorm, drpScholarship)
        ' A refused or failed save unchecks the box, so the row shows that the student was not
        ' registered.
        If boolSave = False Then
            chkPresent.Checked = False
        End If


    End Sub


    ''' <summary>
    ''' Returns True when the row's choice was carried out. A checked row registers the student in
    ''' the selected class for the current term, dated from bdpDate, and sets dorm and scholarship
    ''' only when their lists hold a value. An unchecked row deletes any current-term registration.
    ''' </summary>
    Private Function saveClass(ByVal StudentID As String, ByVal chkPresent As CheckBox, ByVal drpDorm As DropDownList, ByVal dopScholarship As DropDownList) As Boolean

        Dim SchoolID As String = (New GetUser).SchoolID
        Dim studentClass As New StudentClasses
        With studentClass
            .StudentID = StudentID
            .ClassID = dopClass.SelectedValue
            .SchoolID = SchoolID
            .TermID = drpCurrentTerm.SelectedValue
            .DateAssigned = bdpDate.SelectedDate

            If Not String.IsNullOrEmpty(drpDorm.SelectedValue) Then
                .DormID = drpDorm.SelectedValue
            End If
            If Not String.IsNullOrEmpty(dopScholarship.SelectedValue) Then
                .ScholarshipID = dopScholarship.SelectedValue
            End If

        End With

        Try
            If chkPresent.Checked Then
                Dim canRegister As Boolean = True
                Dim check As New ClassesManager
                ' When CanRegister refuses the student, False is returned without writing
                ' anything, and the caller then unchecks the row.
                canRegister = check.CanRegister(StudentID)
                If Not canRegister Then
                    Return False
                Else
                    Try
                        ' Any exception from Update falls through to Insert, so editing an
                        ' existing registration and adding a missing one share this path.
                        studentClass.Update()
                    Catch ex As Exception
                        studentClass.Insert()
                    End Try
                End If
            Else
                Dim oStudentClass As StudentClasses = Nothing
                ' A failing lookup leaves oStudentClass as Nothing, so an unchecked student who
                ' was never registered is simply skipped.
                Try
                    oStudentClass = StudentClasses.Get(StudentID, SchoolID, drpCurrentTerm.SelectedValue)
                Catch

                End Try
                If oStudentClass IsNot Nothing Then
                    oStudentClass.Delete()
                End If
            End If
        Catch ex As Exception
            Alert.Show("Critical Error! Please contact system administrator")
            Return False
        End Try

        Return True

    End Function

    Protected Sub btnSubmitAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim studentID As String = Nothing
        Dim chkPresent As CheckBox = Nothing
        Dim opDorm As DropDownList = Nothing
        Dim drpScholarship As DropDownList = Nothing
        ' GridView.Rows holds only the rows of the page being shown, so only those students are
        ' submitted.
        For i As Integer = 0 To grdAttendance.Rows.Count - 1

            studentID = grdAttendance.DataKeys(i).Values(0).ToString()
            chkPresent = grdAttendance.Rows(i).FindControl("chkPresent")
            opDorm = grdAttendance.Rows(i).FindControl("drpDorm")
            drpScholarship = grdAttendance.Rows(i).FindControl("drpScholarship")

            Dim boolSave As Boolean = saveClass(studentID, chkPresent, opDorm, drpScholarship)
            If boolSave = False Then
                chkPresent.Checked = False
            End If
        Next

        ' The message shows even if some rows failed, and the one-second Refresh header then
        ' reloads the page blank.
        Alert.Show("Students Submited for the class!")
        Response.AddHeader("REFRESH", "1, url='AutoAssignClass.aspx'")
    End Sub

    Protected Sub btnMarkAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chkPresent As CheckBox = Nothing
        For i As Integer = 0 To grdAttendance.Rows.Count - 1
            chkPresent = grdAttendance.Rows(i).FindControl("chkPresent")
            chkPresent.Checked = True
        Next
    End Sub

    Protected Sub btnUnmarkAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim chkPresent As CheckBox = Nothing
        For i As Integer = 0 To grdAttendance.Rows.Count - 1
            chkPresent = grdAttendance.Rows(i).FindControl("chkPresent")
            chkPresent.Checked = False
        Next

    End Sub

    Protected Sub drpPrevAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillPrevTerm()

    End Sub
    ''' <summary>
    ''' The terms are filtered by the selected previous year, with its quotes doubled so it fits
    ''' inside the SQL literal.
    ''' </summary>
    Private Sub fillPrevTerm()
        Dim SqlTermAll As String = " Select TermID,TermName from velveria.Term " & _
                               "where YearID='" & drpPrevAccYear.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim obj As New Utils
        obj.PopulateCombos(drpPrevTerm, SqlTermAll)
    End Sub


End Class

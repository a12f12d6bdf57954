' Loads the current academic year and term into combos, then lets the user pick a date, list
' teacher attendance for it in a grid, tick present boxes and save one row at a time through the
' grid's select action or all rows at once. Each save inserts a new record with a generated ID
' when the row has no attendance ID, and updates the existing record otherwise. The saveFailed
' field ties the save routine to the bulk submit, so the success message and refresh appear only
' when no row failed.
Imports System.Data.SqlClient
Imports System.Web.SessionState
Imports System.Web.UI.WebControls

Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Public Class myRecords_Teacher_TeacherAttendance
    Inherits BasePage
    Implements IRequiresSessionState

    ''' <summary>
    ''' A new page object handles each postback, so this starts False on every request and is set
    ''' only when a save throws.
    ''' </summary>
    Private saveFailed As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub

    Private Sub loadCombo()
        ''This function will load the academic Year combo,
        ''the Terms combo and the Term classes

        Dim qryYear As String = " Select YearID,AcademicYear from velveria.SchoolYear where IsCurrent='True' and SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim qryterms As String = " Select TermID,TermName from velveria.Term where IsCurrent='True' and SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"

        Dim util As New Utils()

        util.PopulateCombos(Me.drpCurrentAcademicYear, qryYear)
        util.PopulateCombos(Me.drpCurrentTerm, qryterms)

    End Sub
    Private Sub fillData()

        Dim dm As New ClassesManager
        Dim dt As DataTable

        ' Later handlers read DataKeys index 0 as the attendance ID and index 1 as the teacher ID,
        ' so the grid's data must supply both in that order.
        dt = dm.getTeacherAttendance(bdpDate.SelectedDate, Nothing)

        grdAttendance.DataSource = dt
        grdAttendance.DataBind()

        ' The bulk buttons are only ever shown here; nothing in this class hides them again.
        If (dt.Rows.Count > 0) Then
            btnSubmitAll.Visible = True
            btnMarkAll.Visible = True
            btnUnmarkAll.Visible = True
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs)


        ' The caption acts as a state flag: the first click locks the date and binds the grid, and
        ' a click on "Add New" sends a zero-delay refresh that reloads the page.
        If btnContinue.Text.Equals("Add New") Then
            Response.AddHeader("REFRESH", "0, url='TeacherAttendance.aspx'")
        Else
            ' saveAttendance reads the date from this picker, so locking it keeps saves on the
            ' date the grid was loaded for.
            bdpDate.Enabled = False
            fillData()
            btnContinue.Text = "Add New"

        End If
    End Sub

    Protected Sub grdAttendance_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        Me.grdAttendance.PageIndex = e.NewPageIndex
        fillData()
        grdAttendance.DataBind()

    End Sub

    Protected Sub grdAttendance_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)

        ' Selecting a row saves it, reading its checkbox from the posted row before fillData
        ' rebinds the grid.
        Dim attendanceID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(0).ToString()
        Dim teacherID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(1).ToString()
        Dim present As CheckBox = DirectCast(grdAttendance.Rows(e.NewSelectedIndex).FindControl("chkPresent"), CheckBox)

        saveAttendance(attendanceID, teacherID, present)

        fillData()

    End Sub


    ''' <summary>
    ''' Any exception sets saveFailed and shows an alert instead of being raised, so a bulk submit
    ''' continues with the remaining rows.
    ''' </summary>
    Private Sub saveAttendance(ByVal AttendanceID As String, ByVal TeacherID As String, ByVal chkPresent As CheckBox)

        Try
            Dim schoolID As String = New GetUser().SchoolID
            Dim att As New StaffAttendance()
            att.SchoolID = schoolID
            att.TeacherID = TeacherID
            att.TermID = drpCurrentTerm.SelectedValue
            att.Present = chkPresent.Checked
            att.Date = bdpDate.SelectedDate

            If String.IsNullOrEmpty(AttendanceID) Then
                'Generate the attendanceID
                Dim gen As New GenerateID("AT", "", "StaffAttendance", "AttendanceID", 3, 10)
                att.AttendanceID = gen.getID(7, "velveria")
                att.Insert()

            Else
                att.AttendanceID = AttendanceID
                att.Update()

            End If
        Catch
            saveFailed = True
            Alert.Show("Invalid Entry! Please check and try again")
        End Try

    End Sub

    Protected Sub btnSubmitAll_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim attendanceID As String = Nothing
        Dim teacherID As String = Nothing
        Dim status As CheckBox = Nothing
        ' GridView.Rows holds only the rows on the currently displayed page, so only those are
        ' saved.
        For i As Integer = 0 To grdAttendance.Rows.Count - 1

            attendanceID = grdAttendance.DataKeys(i).Values(0).ToString()
            teacherID = grdAttendance.DataKeys(i).Values(1).ToString()
            status = DirectCast(grdAttendance.Rows(i).FindControl("chkPresent"), CheckBox)

            saveAttendance(attendanceID, teacherID, status)

        Next

        If Not saveFailed Then
            Alert.Show("All Attendance Submited!")
            Response.AddHeader("REFRESH", "1, url='TeacherAttendance.aspx'")
        End If

    End Sub


    ''' <summary>
    ''' Only ticks the boxes on the current page; nothing is stored until a row is selected or
    ''' Submit All is clicked.
    ''' </summary>
    Protected Sub btnMarkAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim present As CheckBox = Nothing
        For i As Integer = 0 To grdAttendance.Rows.Count - 1
            present = DirectCast(grdAttendance.Rows(i).FindControl("chkPresent"), CheckBox)
            present.Checked = True
        Next
    End Sub

    Protected Sub btnUnmarkAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim present As CheckBox = Nothing
        For i As Integer = 0 To grdAttendance.Rows.Count - 1
            present = DirectCast(grdAttendance.Rows(i).FindControl("chkPresent"), CheckBox)
            present.Checked = False
        Next
    End Sub

End Class

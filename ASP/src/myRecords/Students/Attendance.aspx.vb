' Records student attendance for one class on one date. On first load the dropdowns are filled
' with the user's school's classes and its current academic year and term. Continue locks the
' class and date, loads the attendance rows into the grid, and then acts as an "Add New" reload.
' Rows are saved through saveAttendance, either one at a time when a row is selected or all shown
' rows via Submit All; rows without an attendance ID are inserted and the others are updated. A
' failed save sets saveFailed, which suppresses the success message and the reload for that
' request.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Web.UI.WebControls

Partial Class myRecords_Students_Attendance
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set by saveAttendance when a save throws. A new page instance handles each request, so it
    ''' only covers saves made during the current postback.
    ''' </summary>
    Private saveFailed As Boolean = False


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The dropdowns are filled once; on postbacks their items and selections come back from
        ' view state.
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub


    Private Sub loadCombo()

        ' Each query returns value/text pairs. The year and term queries keep only rows flagged
        ' current, so attendance is always saved against the school's current term.
        Dim classQuery As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & New VelveRia.Classes.Utilities.GetUser().SchoolID & "'"
        Dim yearQuery As String = " Select YearID,AcademicYear from velveria.SchoolYear where IsCurrent='True' and SchoolID = '" & New VelveRia.Classes.Utilities.GetUser().SchoolID & "'"
        Dim termQuery As String = " Select TermID,TermName from velveria.Term where IsCurrent='True' and SchoolID = '" & New VelveRia.Classes.Utilities.GetUser().SchoolID & "'"

        Dim _Utils As New VelveRia.Classes.Utilities.Utils()
        _Utils.PopulateCombos(dopClass, classQuery)
        _Utils.PopulateCombos(drpCurrentAcademicYear, yearQuery)
        _Utils.PopulateCombos(drpCurrentTerm, termQuery)

    End Sub


    Private Sub fillData()

        Dim clsMngr As New VelveRia.Classes.Utilities.ClassesManager
        Dim data As DataTable = clsMngr.getAttendance(dopClass.SelectedValue, bdpDate.SelectedDate, Nothing)
        grdAttendance.DataSource = data
        grdAttendance.DataBind()

        ' The bulk buttons appear only once rows exist; nothing here hides them again.
        If data.Rows.Count > 0 Then
            btnSubmitAll.Visible = True
            btnMarkAll.Visible = True
            btnUnmarkAll.Visible = True

        End If

    End Sub


    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub


    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The button text doubles as page state. Before loading it means Continue; afterwards a
        ' zero-delay refresh header makes the browser reload a blank form at once.
        If btnContinue.Text = "Add New" Then
            Response.AddHeader("REFRESH", "0, url='Attendance.aspx'")
        Else
            ' Locking the class and date keeps saves on the values the grid was filled for.
            dopClass.Enabled = False
            bdpDate.Enabled = False
            fillData()
            btnContinue.Text = "Add New"

        End If


    End Sub


    Protected Sub grdAttendance_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid's data is not kept between requests, so the new page index is set first and the
        ' rows are fetched again before binding.
        grdAttendance.PageIndex = e.NewPageIndex
        fillData()
        grdAttendance.DataBind()
    End Sub


    Protected Sub grdAttendance_SelectedIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewSelectEventArgs)

        ' Data key values are read by position: 0 is the attendance ID, whose emptiness makes
        ' saveAttendance insert, and 1 is the student ID.
        Dim AttendanceID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(0).ToString()
        Dim StudentID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(1).ToString()
        ' Selecting a row saves only that row. The grid is then refilled so a newly inserted
        ' record's ID is used by later saves.
        Dim chkPresent As CheckBox = CType(grdAttendance.Rows(e.NewSelectedIndex).FindControl("chkPresent"), CheckBox)
        saveAttendance(AttendanceID, StudentID, chkPresent)
        fillData()

    End Sub


    ''' <summary>
    ''' Builds an Attendance record from the selected class, the current term, the chosen date and
    ''' the row's checkbox, then inserts or updates it.
    ''' </summary>
    Private Sub saveAttendance(ByVal AttendanceID As String, ByVal StudentID As String, ByVal chkPresent As CheckBox)

        Try

            Dim SchoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID

            Dim at As New VelveRia.Classes.Data.School.Attendance
            at.SchoolID = SchoolID
            at.StudentID = StudentID
            at.ClassID = dopClass.SelectedValue
            at.TermID = drpCurrentTerm.SelectedValue
            at.Present = chkPresent.Checked
            at.Date = bdpDate.SelectedDate

            ' Example: a row with an empty attendance ID gets a new ID from GenerateID and is
            ' inserted; a row with an ID is updated in place.
            If String.IsNullOrEmpty(AttendanceID) Then
                Dim g As New VelveRia.Classes.Utilities.GenerateID("AT", "", "Attendance", "AttendanceID", 3, 10)
                at.AttendanceID = g.getID(7, "velveria")
                at.Insert()

            Else
                at.AttendanceID = AttendanceID
                at.Update()
            End If

        Catch

            ' The exception is swallowed, so a bulk submit carries on with the remaining rows; the
            ' flag then blocks the success message.
            saveFailed = True
            VelveRia.Classes.Utilities.Alert.Show("Invalid Entry! Please check and try again")

        End Try

    End Sub
    Protected Sub btnSubmitAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim AttendanceID As String = Nothing
        Dim studentID As String = Nothing
        Dim chkPresent As CheckBox = Nothing

        ' GridView.Rows holds only the rows of the page shown, so with paging on only those rows
        ' are saved.
        For i As Integer = 0 To grdAttendance.Rows.Count - 1

            AttendanceID = grdAttendance.DataKeys(i).Values(0).ToString()
            studentID = grdAttendance.DataKeys(i).Values(1).ToString()
            chkPresent = CType(grdAttendance.Rows(i).FindControl("chkPresent"), CheckBox)

            saveAttendance(AttendanceID, studentID, chkPresent)

        Next

        If Not saveFailed Then
            VelveRia.Classes.Utilities.Alert.Show("All Attendance Submited!")
            ' Reloads the page after one second, clearing the form for a new entry.
            Response.AddHeader("REFRESH", "1, url='Attendance.aspx'")
        End If
    End Sub

    ''' <summary>
    ''' Only ticks the checkboxes on the shown rows; nothing is stored until the rows are submitted
    ''' or selected.
    ''' </summary>
    Protected Sub btnMarkAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chkPresent As CheckBox = Nothing
        For i As Integer = 0 To grdAttendance.Rows.Count - 1
            chkPresent = CType(grdAttendance.Rows(i).FindControl("chkPresent"), CheckBox)
            chkPresent.Checked = True

        Next
    End Sub


    ''' <summary>
    ''' Clears the shown checkboxes the same way; the change is unsaved until submitted.
    ''' </summary>
    Protected Sub btnUnmarkAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chkPresent As CheckBox = Nothing
        For i As Integer = 0 To grdAttendance.Rows.Count - 1
            chkPresent = CType(grdAttendance.Rows(i).FindControl("chkPresent"), CheckBox)
            chkPresent.Checked = False

        Next


    End Sub

End Class

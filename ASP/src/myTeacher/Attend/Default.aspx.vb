' Lets a teacher record student attendance for one class on one date. On the first request it
' fills the class list (classes the signed-in teacher has in the school's current term) and the
' current year and term lists. Continue locks the class and date and loads the grid. Each row's
' select saves that one student, and Submit All saves every row on the grid page shown. Every save
' goes through saveAttendance, which inserts a new record when the row has no attendance ID and
' updates the record otherwise.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Class myTeacher_Attend_Default
    Inherits BasePage

    ''' <summary>
    ''' Set to True by saveAttendance on any failure and read by btnSubmitAll_Click. A new page
    ''' instance serves each request, so it starts as False on every postback.
    ''' </summary>
    Private saveFailed As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lists are filled only on the first request. View state keeps their items and selections
        ' on postbacks, and refilling them would reset the chosen values.
        If Not IsPostBack Then
            Call loadCombo()
        End If

    End Sub

    Private Sub loadCombo()
        Dim SchoolID As String = New GetUser().SchoolID
        Dim CurrentTerm As String = New VelveRia.Classes.Utilities.school(SchoolID).getCurrentTerm()
        ' Each value has its single quotes doubled so that it stays inside its SQL string literal.
        Dim sqlDOP As String = " Select cl.ClassID,cl.ClassName from velveria.ClassesTeacherHistory ch " + _
                               " inner join velveria.classes cl on cl.ClassID=ch.ClassID where ch.SchoolID = '" & Replace(SchoolID, "'", "''") & "'" + _
                               " and ch.TeacherID='" & Replace(New GetUser().GetCurrent, "'", "''") & "'" + _
                               " AND ch.TermID='" & Replace(CurrentTerm, "'", "''") & "'"
        Dim sqlYear As String = " Select YearID,AcademicYear from velveria.SchoolYear where IsCurrent='True' and SchoolID = '" & Replace(SchoolID, "'", "''") & "'"
        Dim sqlTerm As String = " Select TermID,TermName from velveria.Term where IsCurrent='True' and SchoolID = '" & Replace(SchoolID, "'", "''") & "'"
        Dim objUtils As New Utils
        objUtils.PopulateCombos(dopClass, sqlDOP)
        objUtils.PopulateCombos(drpCurrentAcademicYear, sqlYear)
        objUtils.PopulateCombos(drpCurrentTerm, sqlTerm)
    End Sub

    Private Sub fillData()
        Dim objGet As New ClassesManager
        Dim dt As DataTable = objGet.getAttendance(dopClass.SelectedValue, bdpDate.SelectedDate, Nothing)
        grdAttendance.DataSource = dt
        grdAttendance.DataBind()
        ' The action buttons are only ever made visible here, so an empty result leaves them as
        ' they were.
        If dt.Rows.Count > 0 Then
            btnSubmitAll.Visible = True
            btnMarkAll.Visible = True
            btnUnmarkAll.Visible = True
        End If
    End Sub


    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The button text acts as the state: the first click loads the grid and locks the class and
    ''' date, and the second click reloads to a fresh page.
    ''' </summary>
    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If btnContinue.Text = "Add New" Then
            ' A zero-delay REFRESH makes the browser request Default.aspx fresh. IsPostBack is
            ' then False, so the lists reload and the controls unlock.
            Response.AddHeader("REFRESH", "0, url='Default.aspx'")
            Exit Sub
        End If
        ' saveAttendance reads the class and date from these controls, so locking them keeps every
        ' save tied to the loaded grid.
        dopClass.Enabled = False
        bdpDate.Enabled = False
        Call fillData()
        btnContinue.Text = "Add New"
    End Sub

    Protected Sub grdAttendance_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grdAttendance.PageIndex = e.NewPageIndex
        Call fillData()
        grdAttendance.DataBind()
    End Sub

    Protected Sub grdAttendance_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        ' The values are read by key position: 0 is the attendance ID and 1 is the student ID. A
        ' student with no record yet has DBNull here. DBNull.ToString gives an empty string, which
        ' sends saveAttendance down the insert branch.
        Dim AttendanceID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(0).ToString
        Dim StudentID As String = grdAttendance.DataKeys(e.NewSelectedIndex).Values(1).ToString
        Dim chkPresent As CheckBox = CType(grdAttendance.Rows(e.NewSelectedIndex).FindControl("chkPresent"), CheckBox)

        ' The grid is refilled afterwards so the row picks up its new attendance ID, and the next
        ' save of that row becomes an update.
        saveAttendance(AttendanceID, StudentID, chkPresent)

        'Return to view state
        Call fillData()
    End Sub

    Private Sub saveAttendance(ByVal AttendanceID As String, ByVal StudentID As String, ByVal chkPresent As CheckBox)
        Try
            Dim SchoolID As String = New GetUser().SchoolID
            Dim objAtt As New Attendance With {.SchoolID = SchoolID, .StudentID = StudentID, .ClassID = dopClass.SelectedValue, _
                                               .TermID = drpCurrentTerm.SelectedValue, .Present = chkPresent.Checked, .Date = bdpDate.SelectedDate}


            If String.IsNullOrEmpty(AttendanceID) Then 'This student attendance is taken for first time
                Dim objGenID As New GenerateID("AT", "", "Attendance", "AttendanceID", 3, 10)
                objAtt.AttendanceID = objGenID.getID(7, "velveria")
                objAtt.Insert()
            Else
                objAtt.AttendanceID = AttendanceID
                objAtt.Update()
            End If

        Catch
            ' Any failure is caught here, whether in the ID lookup, ID generation, insert or
            ' update. During Submit All the loop still goes on to the next row.
            saveFailed = True
            Alert.Show("Invalid Entry! Please check and try again")
        End Try

    End Sub

    Protected Sub btnSubmitAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim AttendanceID As String = Nothing
        Dim StudentID As String = Nothing
        Dim chkPresent As CheckBox = Nothing

        ' GridView.Rows holds only the rows of the page shown, so other grid pages are not saved.
        For j As Integer = 0 To grdAttendance.Rows.Count - 1
            AttendanceID = grdAttendance.DataKeys(j).Values(0).ToString
            StudentID = grdAttendance.DataKeys(j).Values(1).ToString
            chkPresent = CType(grdAttendance.Rows(j).FindControl("chkPresent"), CheckBox)
            saveAttendance(AttendanceID, StudentID, chkPresent)
        Next

        ' The success alert and the one-second reload happen only when no row failed. Otherwise
        ' the page stays as entered so it can be corrected.
        If Not saveFailed Then
            Alert.Show("All Attendance Submited!")

            Response.AddHeader("REFRESH", "1, url='Default.aspx'")
        End If
    End Sub

    Protected Sub btnMarkAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chkPresent As CheckBox = Nothing
        For j As Integer = 0 To grdAttendance.Rows.Count - 1
            chkPresent = CType(grdAttendance.Rows(j).FindControl("chkPresent"), CheckBox)
            ' Only the checkbox states change here. Nothing is saved until Submit All or a row
            ' select.
            chkPresent.Checked = True
        Next
    End Sub

    Protected Sub btnUnmarkAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chkPresent As CheckBox = Nothing
        For j As Integer = 0 To grdAttendance.Rows.Count - 1
            chkPresent = CType(grdAttendance.Rows(j).FindControl("chkPresent"), CheckBox)
            chkPresent.Checked = False
        Next
    End Sub
End Class

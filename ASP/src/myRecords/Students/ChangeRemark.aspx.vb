' Code-behind for a page that keeps one behavioral remark per remark type for a student in a term.
' The user looks up a student by ID, which shows the display panel and fills the grid. The
' academic year drives the term list, and the remark type drives the remark detail list. Saving
' first deletes the student's existing remarks for that term whose detail belongs to the same
' remark type, then inserts the chosen detail. Saves, grid deletes and term changes all re-read
' the remarks by school, student and term through fillData.
Imports VelveRia.Classes
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class myRecords_Students_ChangeRemark
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected ScriptManager1 As ScriptManager
    Protected hdnID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected lbTable As Label
    Protected lblinform As Label
    Protected txtStudentID As TextBox
    Protected RequiredFieldValidator4 As RequiredFieldValidator
    Protected btnFind As Button
    Protected txtName As TextBox
    Protected drpAcademicYear As DropDownList
    Protected lblDef As Label
    Protected dopTerm As DropDownList
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected lbClassCat As Label
    Protected dopRemarkType As DropDownList
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected lblRemark As Label
    Protected dopRemarkDetail As DropDownList
    Protected RequiredFieldValidator1 As RequiredFieldValidator
    Protected btnSave As Button
    Protected pnlDisplay As Panel
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Combos load only on first request. loadCombo must run before fillterms, because
        ' fillterms reads the year that the year list leaves selected.
        If Not IsPostBack Then
            loadCombo()
            fillterms()
            Try
                Dim ID As String = Request.QueryString("ID")
                Dim RemarkID As String = Request.QueryString("RemarkID")
                ' Both query values must be non-empty for the detail load to run. And evaluates
                ' both tests without short-circuiting.
                If (Not String.IsNullOrEmpty(ID)) And (Not String.IsNullOrEmpty(RemarkID)) Then getDetail(ID, RemarkID)
            Catch

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function
    Private Sub loadCombo()
        Dim r1 As String = "Select RemarkID, RemarkName from velveRia.Remarks where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "'"
        ' IsCurrent DESC puts the current year first, so it is selected by default and fillterms
        ' loads that year's terms.
        Dim strSQL As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "' order by IsCurrent DESC"
        Dim lst As New Utilities.Utils
        lst.PopulateCombos(Me.drpAcademicYear, strSQL)
        lst.PopulateCombos(dopRemarkType, r1)

    End Sub
    Private Sub getDetail(ByVal ID As String, ByVal RemarkID As String)

    End Sub

    ''' <summary>
    ''' The record key is built from the school, the typed student ID, the selected term and the
    ''' selected detail.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim str As New Data.School.StudentBehavioralRemarks
        str.SchoolID = New Utilities.GetUser().SchoolID
        str.StudentID = txtStudentID.Text
        str.TermID = dopTerm.SelectedValue
        str.RemarkDetailID = dopRemarkDetail.SelectedValue
        Try
            ' Same-type remarks are removed before Insert, so the save replaces the student's
            ' remark of that type instead of adding a second one.
            ClearRmks(dopRemarkDetail.SelectedValue)
            str.Insert()

            Utilities.Alert.Show("Saved Successfully")
            clear()
            fillData()
        Catch
            pnlError.Visible = True
            lblError.Text = "The remark could not be saved"
            ' The grid is refilled on failure too, so it shows any deletions ClearRmks already
            ' made.
            fillData()
        End Try
    End Sub
    ''' <summary>
    ''' Searches the student's remarks for the selected term and deletes each one whose detail maps
    ''' to the same remark ID as DetailID. Each pass calls getRemarkID twice, once for the stored
    ''' detail and once for DetailID.
    ''' </summary>
    Private Sub ClearRmks(ByVal DetailID As String)
        Dim s As New Data.School.StudentBehavioralRemarks
        s.SchoolID = New Utilities.GetUser().SchoolID
        s.StudentID = txtStudentID.Text
        s.TermID = dopTerm.SelectedValue
        Dim srmks() As Data.School.StudentBehavioralRemarks = Data.School.StudentBehavioralRemarks.Search(s)
        If srmks.Length > 0 Then
            For i As Integer = 0 To srmks.Length - 1
                If getRemarkID(srmks(i).RemarkDetailID) = getRemarkID(DetailID) Then
                    srmks(i).Delete()
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Maps a detail ID to the remark ID of the first matching RemarksDetails row. It returns an
    ''' empty string when nothing matches, so two unknown details compare as equal in ClearRmks.
    ''' </summary>
    Private Function getRemarkID(ByVal DetailID As String) As String
        Dim r As New Data.School.RemarksDetails
        r.DetailID = DetailID
        Dim rs() As Data.School.RemarksDetails = Data.School.RemarksDetails.Search(r)
        If rs.Length > 0 Then
            Return rs(0).RemarkID
        End If
        Return ""
    End Function
    Private Sub fillRemarksDetails()
        ' The list is cleared first so a type change never leaves details from the previous type.
        ' With no type selected it stays empty.
        dopRemarkDetail.Items.Clear()
        If Not String.IsNullOrEmpty(dopRemarkType.SelectedValue) Then
            Dim r As New Data.School.RemarksDetails
            r.RemarkID = dopRemarkType.SelectedValue
            Dim rs() As Data.School.RemarksDetails = Data.School.RemarksDetails.Search(r)
            dopRemarkDetail.DataSource = rs
            dopRemarkDetail.DataBind()
        End If

    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schID As String = New Utilities.GetUser().SchoolID
        ' The grid's first data key is the remark detail ID. Together with the school, the student
        ' ID text and the selected term, it identifies the one record to delete.
        Dim detailID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim rmk As Data.School.StudentBehavioralRemarks = Data.School.StudentBehavioralRemarks.Get(schID, txtStudentID.Text, detailID, dopTerm.SelectedValue)
        rmk.Delete()
        fillData()
    End Sub
    Private Sub fillData()
        Dim r As New Data.School.StudentBehavioralRemarks
        r.SchoolID = New Utilities.GetUser().SchoolID
        r.StudentID = txtStudentID.Text
        r.TermID = dopTerm.SelectedValue
        Dim rs() As Data.School.StudentBehavioralRemarks = Data.School.StudentBehavioralRemarks.Search(r)
        grd.DataSource = rs
        grd.DataBind()
    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schID As String = New Utilities.GetUser().SchoolID
        Try
            ' If Get or the name concatenation throws, the catch shows the not-found message, and
            ' the panel and Find button stay as they were.
            Dim s As Data.School.Students = Data.School.Students.Get(txtStudentID.Text, schID)
            pnlDisplay.Visible = True
            ' Find is disabled after a lookup, but the student ID text box is still read on every
            ' later save, delete and grid refresh.
            btnFind.Enabled = False
            txtName.Text = s.Surname & ", " & s.FirstName & " " & s.OtherName

            fillData()
        Catch
            pnlError.Visible = True
            lblError.Text = "Student ID could not be found"
        End Try
    End Sub
    Private Sub clear()

    End Sub
    Protected Sub dopTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Changing the term re-reads the grid for the same student under the new term.
        fillData()
    End Sub
    Protected Sub dopRemarkType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillRemarksDetails()
    End Sub
    Private Sub fillterms()
        Dim f As New Utilities.Utils
        ' Terms are limited to the selected year and school, with the current term first so it
        ' becomes the default.
        Dim sql As String = " Select TermID,TermName from velveria.Term where YearID='" & SqlText(drpAcademicYear.SelectedValue) & "' and SchoolID = '" & SqlText(New Utilities.GetUser().SchoolID) & "' order by IsCurrent DESC"
        f.PopulateCombos(dopTerm, sql)
    End Sub

    Protected Sub drpAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillterms()
    End Sub
End Class

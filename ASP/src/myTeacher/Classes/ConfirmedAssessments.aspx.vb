' Shows a teacher's confirmed assessments for a chosen term and lets each one be released. On
' first load the year list is filled, then the term list for the selected year. A year change
' refills the terms, while Continue, paging and a successful release all rebind the grid through
' FillData.
Imports System.Data
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services

Public Class myTeacher_Classes_ConfirmedAssessments
    Inherits BasePage

    Protected lbTable As Label
    Protected lblinform As Label
    Protected drpCurrentAcademicYear As DropDownList
    Protected drpCurrentTerm As DropDownList
    Protected btnContinue As Button
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub
    Private Sub loadCombo()

        Dim utils As New Utils
        ' The current year sorts first, and fillTerm runs straight after, reading the year
        ' selection just populated.
        Dim query = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent desc"

        utils.PopulateCombos(drpCurrentAcademicYear, query)
        fillTerm()

    End Sub
    Private Sub fillTerm()
        Dim utils As New Utils
        ' Single quotes in the selected value are doubled before it goes into the SQL text.
        Dim query = " Select TermID,TermName from velveria.Term where  YearID= '" & Replace(drpCurrentAcademicYear.SelectedValue, "'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent desc"
        utils.PopulateCombos(drpCurrentTerm, query)
    End Sub
    Private Sub FillData()
        ' Rows are limited to the current user's school and teacher ID as well as the chosen term.
        Dim SQL As String = " select * from velveria.ConfirmedAssessment where SchoolID = '" & New GetUser().SchoolID & "' and Teacher_ID='" & New GetUser().GetCurrent & "' and TermID='" & Replace(drpCurrentTerm.SelectedValue, "'", "''") & "'"

        Dim da As New DataUtil
        Dim ds As DataTable

        ds = da.fetchData(SQL, True)
        grd.DataSource = ds
        grd.DataBind()


    End Sub

    Protected Sub grd_PageIndexChanging(sender As Object, e As GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        FillData()
    End Sub

    Protected Sub grd_Delete(sender As Object, e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = New GetUser().SchoolID
        ' The three data keys are read by position, so the grid's DataKeyNames must list student,
        ' subject and exam in that order.
        Dim StudentId As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim SubjectId As String = grd.DataKeys(e.RowIndex).Values(1).ToString()
        Dim exam As String = grd.DataKeys(e.RowIndex).Values(2).ToString().Trim
        Dim tm As New TerminalReportManager
        ' On failure an alert is shown and the grid is not rebound.
        If tm.releaseAssessment(StudentId, SubjectId, exam) Then
            FillData()
        Else
            Alert.Show("Could Not Release Assessment!")
        End If
    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(sender As Object, e As EventArgs)
        fillTerm()
    End Sub

    Protected Sub btnContinue_Click(sender As Object, e As EventArgs)
        FillData()
    End Sub
End Class

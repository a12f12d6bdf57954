' Lists confirmed assessments for the signed-in user's school and lets a row be released. On the
' first load it fills the year and class drop-downs, then fills the term drop-down for the
' selected year. Changing the year refills the terms, but the grid stays as it is. The grid is
' filled only by Continue, by paging or after a successful release, and each of these reruns the
' same query built from the current term and class. A release takes the class, term and subject
' from the grid's data keys for that row.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.Assessment
Imports VelveRia.Classes.Data.Finance
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Data
Imports System.Data.DataRow

Partial Class myRecords_Classes_ConfirmedAssessments
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub

    Private Sub loadCombo()
        ' The year query sorts by IsCurrent descending, so the current year is listed first.
        Dim sql As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" + (New GetUser).SchoolID + "'"
        Dim strsql As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" + (New GetUser).SchoolID + "' order by IsCurrent desc"

        Dim util As New Utils
        util.PopulateCombos(drpCurrentAcademicYear, strsql)
        util.PopulateCombos(dopClass, sql)

        ' Terms depend on the selected year, so they must be loaded after the year drop-down is
        ' filled.
        fillTerm()

    End Sub
    Private Sub fillTerm()

        Dim utile As New VelveRia.Classes.Utilities.Utils
        Dim sqlTerm As String = " Select TermID,TermName from velveria.Term where  YearID= '" + drpCurrentAcademicYear.SelectedValue.Replace("'", "''") + "' and SchoolID = '" + (New GetUser).SchoolID + "' order by IsCurrent desc"
        utile.PopulateCombos(drpCurrentTerm, sqlTerm)

    End Sub
    Private Sub FillData()
        Dim classId As String = dopClass.SelectedValue
        Dim sql As String = " select * from velveria.ConfirmedAssessment where SchoolID = '" + (New GetUser).SchoolID + "' And TermID='" + drpCurrentTerm.SelectedValue.Replace("'", "''") + "'"

        ' If no class is selected, this filter is left off and every class for the term is listed.
        If Not String.IsNullOrEmpty(classId) Then
            sql += " and ClassID='" + classId.Replace("'", "''") + "'"
        End If

        Dim utilSer As New Services.DataUtil
        Dim dt As DataTable = utilSer.fetchData(sql, True)
        grd.DataSource = dt
        grd.DataBind()

    End Sub

    Protected Sub grd_PageIndexChanging(sender As Object, e As GridViewPageEventArgs)
        ' The data is fetched again on each page change, with the new page index set before
        ' binding.
        grd.PageIndex = e.NewPageIndex
        FillData()
    End Sub

    Protected Sub grd_Delete(sender As Object, e As GridViewDeleteEventArgs)
        Dim schlID As String = (New GetUser).SchoolID

        ' The data keys must be set in the order class, term, subject for these indexes to read
        ' the right values.
        Dim classId As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim termid As String = grd.DataKeys(e.RowIndex).Values(1).ToString
        Dim subjectId As String = grd.DataKeys(e.RowIndex).Values(2).ToString.Trim
        Dim manager As New TerminalReportManager
        ' On success the grid is fetched again so it shows current data.
        If manager.releaseAssessment(classId, termid, subjectId) Then
            'show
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

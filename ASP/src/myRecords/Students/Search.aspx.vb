' Builds a partially filled Students object from whichever search fields have input, passes it to
' Students.Search, and binds the returned array to a grid. Paging re-runs the same search with the
' current field values rather than caching the earlier results. Data rows also get client-side
' hover highlighting.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls
Imports VelveRia.Classes


Partial Public Class myRecords_Students_Search
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        FillData()
    End Sub

    ''' <summary>
    ''' When the search returns nothing, the grid is rebound to the empty list, so no previous
    ''' results remain.
    ''' </summary>
    Private Sub FillData()
        Dim list As VelveRia.Classes.Data.School.Students() = VelveRia.Classes.Data.School.Students.Search(FindStudent())
        Me.grdStudents.DataSource = list
        Me.grdStudents.DataBind()
    End Sub

    Private Function FindStudent() As VelveRia.Classes.Data.School.Students
        Dim myStudent As New VelveRia.Classes.Data.School.Students
        ' Empty boxes leave the matching property unset, so only the filled fields are passed as
        ' criteria.
        If (txtStudentID.Text <> "") Then myStudent.StudentID = txtStudentID.Text
        If (txtLastName.Text <> "") Then myStudent.Surname = txtLastName.Text
        If (txtFirstName.Text <> "") Then myStudent.FirstName = txtFirstName.Text
        If (txtOtherName.Text <> "") Then myStudent.OtherName = txtOtherName.Text
        ' The first dopSex entry means no gender filter; any other selection passes its value.
        If (dopSex.SelectedIndex <> 0) Then myStudent.Gender = dopSex.SelectedValue
        Return myStudent
    End Function

    Protected Sub grdStudents_OnPage(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index is set before rebinding, so FillData's DataBind shows that page of
        ' the fresh search.
        grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        ' Only data rows get hover handlers; header, footer and pager rows are skipped.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            ' The row's existing background colour is saved on the element, so mouseout can
            ' restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

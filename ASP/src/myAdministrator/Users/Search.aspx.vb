' Searches student records by the filled-in form fields and shows the matches in a paged grid.
' Both the find button and the paging handlers call FillData, which builds a fresh filter from the
' current form values, runs the search and rebinds the grid, so changing page re-queries with
' whatever the boxes hold then.
Partial Class myAdministrator_Users_Search
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnFind_Click(sender As Object, e As System.EventArgs)
        FillData()
    End Sub

    Private Sub FillData()
        Dim _DataSet As VelveRia.Classes.Data.School.Students() = VelveRia.Classes.Data.School.Students.Search(FindStudent)
        ' An empty result is bound too, so the grid clears the rows it held before.
        grdStudents.DataSource = _DataSet
        grdStudents.DataBind()
    End Sub

    Private Function FindStudent() As VelveRia.Classes.Data.School.Students
        Dim Search As New VelveRia.Classes.Data.School.Students
        ' Only non-empty fields are copied onto the filter. If just a surname is typed, only
        ' Surname is set and the other properties keep their values from New.
        If txtStudentID.Text <> "" Then
            Search.StudentID = txtStudentID.Text
        End If
        If txtLastName.Text <> "" Then
            Search.Surname = txtLastName.Text
        End If
        If txtFirstName.Text <> "" Then
            Search.FirstName = txtFirstName.Text
        End If
        If txtOtherName.Text <> "" Then
            Search.OtherName = txtOtherName.Text
        End If
        ' Index 0 sets no gender filter; any other selection passes its value.
        If dopSex.SelectedIndex <> 0 Then
            Search.Gender = dopSex.SelectedValue
        End If
        Return Search
    End Function

    Protected Sub grdStudents_OnPage(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new index is set before FillData so DataBind shows that page.
        grdStudents.PageIndex = e.NewPageIndex
        FillData()

    End Sub

    Protected Sub grdStudents_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub
End Class

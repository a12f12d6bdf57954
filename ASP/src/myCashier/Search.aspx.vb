' Finds students matching any combination of ID, names and gender, and lists them in a grid.
' FindStudent copies each filled field into a Students object, and FillData passes that object to
' Students.Search and binds the result. Both paging handlers set the new page index and then call
' FillData, so the search runs again on every page change.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.School
Imports System.Web.UI.WebControls

Public Class myCashier_Search
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected txtStudentID As TextBox
    Protected txtLastName As TextBox
    Protected txtFirstName As TextBox
    Protected txtOtherName As TextBox
    Protected dopSex As DropDownList
    Protected btnFind As Button
    Protected grdStudents As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnFind_Click(sender As Object, e As EventArgs)
        FillData()

    End Sub
    Private Sub FillData()
        Dim studentList As Students() = Students.Search(FindStudent())
        ' With no matches the grid is bound to the empty list, so earlier results are cleared.
        grdStudents.DataSource = studentList
        grdStudents.DataBind()


    End Sub

    Private Function FindStudent() As Students
        Dim student As New Students()

        ' An empty box leaves its property at the default, so only filled fields are put into the
        ' search object.
        If txtStudentID.Text <> "" Then
            student.StudentID = txtStudentID.Text
        End If
        If txtLastName.Text <> "" Then
            student.Surname = txtLastName.Text
        End If
        If txtFirstName.Text <> "" Then
            student.FirstName = txtFirstName.Text
        End If
        If txtOtherName.Text <> "" Then
            student.OtherName = txtOtherName.Text
        End If
        ' The first dropdown entry means any gender; only a later selection sets Gender.
        If dopSex.SelectedIndex <> 0 Then
            student.Gender = dopSex.SelectedValue
        End If


        Return student
    End Function


    Protected Sub grdStudents_OnPage(sender As Object, e As GridViewPageEventArgs)

        grdStudents.PageIndex = e.NewPageIndex
        FillData()

    End Sub

    Protected Sub grdStudents_PageIndexChanging(sender As Object, e As GridViewPageEventArgs)
        grdStudents.PageIndex = e.NewPageIndex
        FillData()

    End Sub
    Protected Sub grd_OnRow(sender As Object, e As GridViewRowEventArgs)

        ' Only data rows get the hover effect; header, footer and pager rows are skipped.
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's current background is stored on the element itself so that onmouseout can
            ' restore it exactly.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

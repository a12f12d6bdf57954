' Looks up students by whichever criteria are filled in and lists the matches in a grid.
' btnFind_Click and both paging handlers call FillData, which builds a filter object with
' FindStudent, passes it to School.Students.Search and rebinds grdStudents. Paging reruns the
' search from the current boxes rather than from cached results. grd_OnRow adds a hover highlight
' to each data row.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Public Class myFinance_Students_Search : Inherits Utilities.BasePage

    Protected txtStudentID As System.Web.UI.WebControls.TextBox
    Protected txtLastName As System.Web.UI.WebControls.TextBox
    Protected txtFirstName As System.Web.UI.WebControls.TextBox
    Protected txtOtherName As System.Web.UI.WebControls.TextBox
    Protected dopSex As System.Web.UI.WebControls.DropDownList
    Protected btnFind As System.Web.UI.WebControls.Button
    Protected grdStudents As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        FillData()
    End Sub

    Private Sub FillData()
        Dim objStudents As School.Students() = School.Students.Search(FindStudent)
        ' When there are no matches, the grid is rebound to the empty result.
        grdStudents.DataSource = objStudents
        grdStudents.DataBind()
    End Sub

    Private Function FindStudent() As School.Students
        Dim obj As New School.Students

        ' A blank box leaves its property unset, so only filled fields narrow the search. With
        ' every box blank, Search receives an object with no criteria set.
        If txtStudentID.Text <> "" Then
            obj.StudentID = txtStudentID.Text
        End If
        If txtLastName.Text <> "" Then
            obj.Surname = txtLastName.Text
        End If
        If txtFirstName.Text <> "" Then
            obj.FirstName = txtFirstName.Text
        End If
        If txtOtherName.Text <> "" Then
            obj.OtherName = txtOtherName.Text
        End If
        ' Index 0 is taken as "any gender"; any other choice filters on its value.
        If dopSex.SelectedIndex <> 0 Then
            obj.Gender = dopSex.SelectedValue
        End If

        Return obj
    End Function

    Protected Sub grdStudents_OnPage(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The new index must be set before FillData rebinds; otherwise the grid redraws the old
        ' page.
        grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub
    Protected Sub grdStudents_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Stores the row's current background on the element itself so that onmouseout can
            ' restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

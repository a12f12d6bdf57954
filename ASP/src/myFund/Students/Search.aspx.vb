' Searches students by any mix of ID, names and gender and shows the matches in a paged grid.
' FindStudent builds a Students filter from the non-empty boxes, and FillData passes it to
' Students.Search and binds the result. Page_Load does nothing, so the grid fills only on Find or
' a page change.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports BasicFrame.WebControls

Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities.Services
Partial Public Class myFund_Students_Search
    Inherits BasePage
    ''' <summary>
    ''' These control fields are declared explicitly in this class.
    ''' </summary>
    Protected txtStudentID As System.Web.UI.WebControls.TextBox
    Protected txtLastName As System.Web.UI.WebControls.TextBox
    Protected txtFirstName As System.Web.UI.WebControls.TextBox
    Protected txtOtherName As System.Web.UI.WebControls.TextBox
    Protected dopSex As System.Web.UI.WebControls.DropDownList
    Protected btnFind As System.Web.UI.WebControls.Button
    Protected grdStudents As System.Web.UI.WebControls.GridView


    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

    Private Sub FillData()
        Dim student = Students.Search(FindStudent())

        ' An empty result is bound too, so the grid clears the rows it held before.
        grdStudents.DataSource = student
        grdStudents.DataBind()

    End Sub

    ''' <summary>
    ''' Only non-empty boxes are copied, so blank criteria stay at the Students defaults and do not
    ''' narrow the search.
    ''' </summary>
    Private Function FindStudent() As Students
        Dim student As New Students()

        If Not txtStudentID.Text = "" Then
            student.StudentID = txtStudentID.Text
        End If
        If Not txtLastName.Text = "" Then
            student.Surname = txtLastName.Text
        End If
        If Not txtFirstName.Text = "" Then
            student.FirstName = txtFirstName.Text
        End If
        If Not txtOtherName.Text = "" Then
            student.OtherName = txtOtherName.Text
        End If
        ' The first dropdown entry counts as no gender filter.
        If dopSex.SelectedIndex <> 0 Then
            student.Gender = dopSex.SelectedValue
        End If

        Return student
    End Function

#Region "GridView Paging and Sorting..."

    ''' <summary>
    ''' The search reruns with the boxes' current values, so filters edited since the last Find
    ''' apply when the page changes.
    ''' </summary>
    Protected Sub grdStudents_OnPage(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub

    Protected Sub grdStudents_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The grid must be bound again after PageIndex changes, because it keeps no data source
        ' across postbacks.
        grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub

#End Region

    ''' <summary>
    ''' Exposes the context's profile and application instance as typed objects.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

End Class

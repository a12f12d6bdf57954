' Searches students by whichever of ID, surname, first name, other name and gender the user filled
' in, and lists the matches in a paged grid. The find button and both paging handlers all go
' through FillData. FillData builds the filter with FindStudent and rebinds the grid, so each page
' change reruns the search with the form's current values.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes

Public Class myTeacher_Classes_Search
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox
    Protected txtLastName As Global.System.Web.UI.WebControls.TextBox
    Protected txtFirstName As Global.System.Web.UI.WebControls.TextBox
    Protected txtOtherName As Global.System.Web.UI.WebControls.TextBox
    Protected dopSex As Global.System.Web.UI.WebControls.DropDownList
    Protected btnFind As Global.System.Web.UI.WebControls.Button
    Protected grdStudents As Global.System.Web.UI.WebControls.GridView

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

#Region  "##CONTROL EVENTS##"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

#Region  "Search Section"

    ''' <summary>
    ''' Runs a fresh search and binds it. With no matches the grid is bound to the empty result, so
    ''' no rows from its last bind remain.
    ''' </summary>
    Private Sub FillData()
        Dim dt As VelveRia.Classes.Data.School.Students() = VelveRia.Classes.Data.School.Students.Search(FindStudent())

        grdStudents.DataSource = dt
        grdStudents.DataBind()
    End Sub

    ''' <summary>
    ''' Returns a Students object used as a query template. A field is set only when its box is
    ''' non-empty, so blank boxes leave that field as the new object holds it.
    ''' </summary>
    Private Function FindStudent() As VelveRia.Classes.Data.School.Students
        Dim _Data As New VelveRia.Classes.Data.School.Students

        If txtStudentID.Text <> "" Then
            _Data.StudentID = txtStudentID.Text
        End If

        If txtLastName.Text <> "" Then
            _Data.Surname = txtLastName.Text
        End If

        If txtFirstName.Text <> "" Then
            _Data.FirstName = txtFirstName.Text
        End If

        If txtOtherName.Text <> "" Then
            _Data.OtherName = txtOtherName.Text
        End If

        ' Index 0 of the gender list means no gender filter. Picking index 1, for example, copies
        ' that item's value into Gender.
        If dopSex.SelectedIndex <> 0 Then
            _Data.Gender = dopSex.SelectedValue
        End If

        Return _Data
    End Function

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData()
    End Sub

#End Region

#End Region

    Protected Sub grdStudents_OnPage(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new index is set before rebinding so the grid shows the requested page of the
        ' freshly searched result.
        Me.grdStudents.PageIndex = e.NewPageIndex
        Me.FillData()
    End Sub

    ''' <summary>
    ''' These are the same steps as grdStudents_OnPage, so either handler can serve the grid's page
    ''' event.
    ''' </summary>
    Protected Sub grdStudents_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        Me.grdStudents.PageIndex = e.NewPageIndex
        Me.FillData()
    End Sub

End Class

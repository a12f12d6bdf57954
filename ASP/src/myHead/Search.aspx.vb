' This page searches students and lists the matches in a grid. FindStudent copies each filled-in
' form field into a Students object, which serves as the search criteria. FillData passes that
' object to Students.Search and binds the returned array to the grid. The Find button and the
' paging handlers all call FillData, so every request runs the query again from the current field
' values. Nothing is cached between requests except the grid's page index.
Imports System.Web.Mail
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes
Imports VelveRia.Classes.Logic
Imports System.Web.UI

Imports VelveRia.Classes.Data.School.Financials
Imports System.Data.SqlClient
Imports System.DateTime
Imports System.Web.UI.WebControls


Public Class myHead_Search : Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected txtStudentID As TextBox
    Protected txtLastName As TextBox
    Protected txtFirstName As TextBox
    Protected txtOtherName As TextBox
    Protected dopSex As DropDownList
    Protected btnFind As Button
    Protected grdStudents As GridView

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

#Region "PageLoad"
    ''' <summary>
    ''' Nothing is bound on load, so the grid stays empty until Find is pressed or a page link is
    ''' used.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
#End Region

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        FillData()
    End Sub
#Region "Grid"

    ''' <summary>
    ''' The data source is not kept across postbacks, so each caller rebuilds it here, and the grid
    ''' then shows the current PageIndex of the fresh result.
    ''' </summary>
    Private Sub FillData()

        Dim foundList As Data.School.Students() = Data.School.Students.Search(FindStudent)
        ' When the search finds nothing, the grid is bound to the empty list so no rows from an
        ' earlier search stay on screen.
        Me.grdStudents.DataSource = foundList
        Me.grdStudents.DataBind()

    End Sub


    ''' <summary>
    ''' Only non-empty fields are copied, so a blank text box adds no condition; for example,
    ''' filling only the surname sets just Surname and leaves the other properties at their
    ''' defaults.
    ''' </summary>
    Private Function FindStudent() As Data.School.Students
        Dim student As New Data.School.Students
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
        ' Index 0 is taken as the "any" entry; any other selection sets Gender to that item's
        ' value.
        If dopSex.SelectedIndex <> 0 Then
            student.Gender = dopSex.SelectedValue
        End If
        Return student
    End Function

    Protected Sub grdStudents_OnPage(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' With a manually bound DataSource, GridView does not move to the new page itself, so the
        ' index must be set before rebinding.
        grdStudents.PageIndex = e.NewPageIndex
        'bind grid again
        FillData()
    End Sub

#End Region

    Protected Sub grdStudents_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        Me.grdStudents.PageIndex = e.NewPageIndex
        FillData()
    End Sub
End Class

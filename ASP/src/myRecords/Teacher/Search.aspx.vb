' Searches the staff of the current user's school by any mix of ID, names and gender, and shows
' the matches in a paged grid. FindTeacher builds a Staff object that holds only the filled-in
' fields as criteria. FillData passes it to Staff.Search and binds the result. Find and paging
' both call FillData, so each page change reruns the search with whatever the boxes contain at
' that moment.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Public Class myRecords_Teacher_Search
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Overloads ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Overloads ReadOnly Property [Profile]() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.FillData()
    End Sub

    Private Sub FillData()
        Dim teachers() As Staff = Staff.Search(Me.FindTeacher)
        Me.grdTeachers.DataSource = teachers
        Me.grdTeachers.DataBind()
    End Sub

    Private Function FindTeacher() As Staff
        Dim SchoolID As String = New GetUser().SchoolID
        Dim criteria As New Staff()
        ' The school is always set, so every search is limited to the user's own school.
        criteria.SchoolID = SchoolID
        ' An empty box leaves its criterion property at the default that new Staff() gives it.
        If Me.txtTeacherID.Text <> "" Then
            criteria.TeacherID = Me.txtTeacherID.Text
        End If
        If Me.txtLastName.Text <> "" Then
            criteria.Surname = Me.txtLastName.Text
        End If
        If Me.txtFirstName.Text <> "" Then
            criteria.Firstname = Me.txtFirstName.Text
        End If
        If Me.txtOtherName.Text <> "" Then
            criteria.OtherNames = Me.txtOtherName.Text
        End If
        ' Index 0 is treated as no gender choice. Any other selection passes its value.
        If (Me.drpGender.SelectedIndex <> 0) Then
            criteria.Gender = Me.drpGender.SelectedValue
        End If
        Return criteria
    End Function

    Protected Sub grdTeachers_OnPage(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The index is set before rebinding because the grid has no data source control. The new
        ' page shows only after FillData binds again.
        Me.grdTeachers.PageIndex = e.NewPageIndex
        Me.FillData()
    End Sub

    Protected txtTeacherID As TextBox
    Protected txtLastName As TextBox
    Protected txtFirstName As TextBox
    Protected txtOtherName As TextBox
    Protected drpGender As DropDownList
    Protected btnFind As Button
    Protected grdTeachers As GridView
End Class

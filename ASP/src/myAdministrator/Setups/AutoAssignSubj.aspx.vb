' Copies one school year's course, teacher and class assignments into another year for the
' signed-in user's school. On first load, the source list offers only the current year and the
' target list offers every year of the school. On save, check rejects equal years, and the source
' rows are read. The target year is then emptied through clean, each source row is inserted again
' under the target year with a new ID, and the browser goes to AssignSubjects.aspx for that year.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports System.Web.UI.WebControls

Partial Public Class myAdministrator_Setups_AutoAssignSubj
      Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub

    Private Sub loadCombo()
        ' Doubling quotes keeps a school ID that contains an apostrophe inside the SQL string
        ' literal.
        Dim qCurrentYear As String = " Select YearID,AcademicYear from velveria.SchoolYear where IsCurrent='True' and SchoolID = '" & SqlText(New GetUser().SchoolID) & "'"
        Dim qYearList As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & SqlText(New GetUser().SchoolID) & "' order by YearID DESC"
        Dim u As New Utils
        u.PopulateCombos(dopFromSchoolYear, qCurrentYear)
        u.PopulateCombos(dopToSchoolYear, qYearList)
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Nothing is returned unchanged; for example, a'b becomes a''b.
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    Private Sub clean(ByVal SchoolID As String, ByVal YearID As String)
        Try
            Dim ct As New CoursesTeachers
            ct.SchoolID = SchoolID
            ct.YearID = YearID
            ' An exception in the search or in any Delete ends the loop and is swallowed, so
            ' btnSave_Click still goes on to insert.
            Dim temp() As CoursesTeachers = CoursesTeachers.Search(ct)
            For Each t As CoursesTeachers In temp
                t.Delete()
            Next
        Catch
        End Try
    End Sub
    Private Function check() As Boolean
        ' If both lists are on the same YearID, the save stops here before anything is deleted.
        If dopFromSchoolYear.SelectedValue = dopToSchoolYear.SelectedValue Then
            Alert.Show("Current School Year must be applied to a different School Year")
            Return False
        End If
        Return True
    End Function
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not check() Then Exit Sub

        Dim ct As New CoursesTeachers
        Dim SchoolID As String = New GetUser().SchoolID

        ct.SchoolID = SchoolID
        ct.YearID = dopFromSchoolYear.SelectedValue
        Try
            ' The source rows are held in memory before the target year is cleared.
            Dim temp() As CoursesTeachers = CoursesTeachers.Search(ct)

            Dim i As New GenerateID("CT", "", "CoursesTeachers", "ID", 3, 6)
            clean(SchoolID, dopToSchoolYear.SelectedValue)
            Dim c As New CoursesTeachers
            For k As Integer = 0 To temp.Length - 1
                ' One object is reused: each pass overwrites every field, and Insert writes it as
                ' a new row under a newly generated ID.
                c.Id = i.getID(4, "velveria")
                c.SchoolID = SchoolID
                c.CourseID = temp(k).CourseID
                c.TeacherID = temp(k).TeacherID
                c.YearID = dopToSchoolYear.SelectedValue
                c.ClassID = temp(k).ClassID
                c.Insert()
            Next
            ' Redirect raises ThreadAbortException, which the filter below lets pass instead of
            ' showing the failure alert.
            Response.Redirect("AssignSubjects.aspx?SchoolYear=" & dopToSchoolYear.SelectedValue)
        Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
            ' Reached on any exception in the read or the copy; the target year may already be cleared.
            Alert.Show("Copying the assignments failed; the target School Year's assignments may be incomplete.")
        End Try

    End Sub
End Class

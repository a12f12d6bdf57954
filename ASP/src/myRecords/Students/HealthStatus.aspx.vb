' Loads a student's disabilities, blood group and special needs into text boxes on first load and
' writes edited values back on submit. The StudentID arrives in the query string and is kept in a
' hidden field, so postbacks, the navigation links and the Previous button can all reuse it. The
' hidden field is set before setNav runs, because setNav builds its link URLs from that field
' rather than from the query string.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes


Partial Public Class myRecords_Students_HealthStatus
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            Dim studentID As String = Request.QueryString("StudentID")
            If Not String.IsNullOrEmpty(studentID) Then
                hdnStudentID.Value = studentID
                fillValues(studentID)
                setNav()
            Else
                ' Without a StudentID the navigation panel is hidden and the text boxes are left
                ' empty.
                pnlNav.Visible = False
            End If
        End If
    End Sub

    Private Sub setNav()
        hplGuadian.NavigateUrl = "Add.aspx?StudentID=" & hdnStudentID.Value
        hplEmergency.NavigateUrl = "Guardian.aspx?StudentID=" & hdnStudentID.Value
        hplPhoto.NavigateUrl = "StdPic.aspx?StudentID=" & hdnStudentID.Value
        hplHealthStatus.NavigateUrl = "AcademicInfo.aspx?StudentID=" & hdnStudentID.Value
    End Sub

    Private Sub fillValues(ByVal studentid As String)
        ' Any failure while loading is swallowed, leaving the text boxes blank with no message.
        Try
            Dim student As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(studentid, New VelveRia.Classes.Utilities.GetUser().SchoolID)
            txtDisabilities.Text = student.Disabilities
            txtBloodGroup.Text = student.BloodGroup
            txtSpecialNeeds.Text = student.SpecialNeed
        Catch
        End Try
    End Sub


    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim saved As Boolean = False
        Try
            ' The record is fetched again by the hidden StudentID and school, and only these three
            ' properties are changed before Update.
            Dim student As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(hdnStudentID.Value, New VelveRia.Classes.Utilities.GetUser().SchoolID)
            student.Disabilities = txtDisabilities.Text
            student.BloodGroup = txtBloodGroup.Text
            student.SpecialNeed = txtSpecialNeeds.Text
            student.Update()
            saved = True
        Catch
            Utilities.Alert.Show("The health details could not be saved. Please try again.")
        End Try
        ' This redirect sits outside the Try, and the photo step opens only when the update
        ' succeeded.
        If saved Then Response.Redirect("StdPic.aspx?StudentID=" & hdnStudentID.Value)
    End Sub

    Protected Sub btnPrev_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Previous goes to Emergency.aspx, carrying the same StudentID.
        Response.Redirect("Emergency.aspx?StudentID=" & hdnStudentID.Value)
    End Sub

End Class

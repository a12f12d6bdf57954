' Looks up a student by the typed ID within the current user's school and, when the lookup
' succeeds, redirects to Add.aspx with that StudentID and ed=1 in the query string; otherwise it
' shows an error panel and message.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls
Imports VelveRia.Classes


Partial Public Class myRecords_Students_Edit
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' Focus is set only on the first load, so postbacks leave the cursor where it was.
            Me.txtStudentID.Focus()
        End If
    End Sub

    Protected Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim studentID As String = txtStudentID.Text
        Try
            ' The school ID from the current user scopes the lookup.
            Dim schoolid As String = (New VelveRia.Classes.Utilities.GetUser().SchoolID)
            Dim student As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(studentID, schoolid)
            ' The redirect uses the StudentID from the loaded record, not the raw text box value.
            Response.Redirect("Add.aspx?StudentID=" & student.StudentID & "&ed=1")
        Catch
            ' Any exception raised in the Try block reveals this panel.
            Me.pnlError.Visible = True
            Me.lblError.Text = "StudentID could Not be found, please enter StudentID or Search for it"
        End Try

    End Sub

End Class

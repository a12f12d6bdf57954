' Shows where a student, entered by ID, is placed. The name comes from the student record in the
' user's school. The class, dorm, scholarship, year and term come from the first row of
' ClassesManager.getClassList. The error panel reports either an unknown ID or no class for the
' current term.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.BasicFrame.WebControls
Imports VelveRia.Resources
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.Assessment
Imports VelveRia.EPlus

Partial Class myRecords_Classes_ClassDetails
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Sub btnFind_Click(sender As Object, e As EventArgs)
        Dim schID As String = (New GetUser).SchoolID
        Dim stdID As String = txtStudentID.Text
        ' Any exception in this block, including an unknown student ID, shows the not-found
        ' message.
        Try
            Dim stud As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(stdID, schID)
            lblName.Text = stud.Surname & ", " & stud.FirstName & " " & stud.OtherName

            Dim manager As ClassesManager = New ClassesManager
            Dim dt As DataTable = manager.getClassList(txtStudentID.Text)

            ' Only the first row is used, even if several come back. With no rows, the student has
            ' no class for the current term.
            If dt.Rows.Count > 0 Then
                pnlError.Visible = False
                ' The column names ClassName, Dormitory, Name, AcademicYear and TermName must
                ' match what getClassList returns. Otherwise the column lookup throws and the
                ' not-found message is shown instead.
                lblClass.Text = dt.Rows(0)("ClassName").ToString
                lblDorm.Text = dt.Rows(0)("Dormitory").ToString
                lblScholraship.Text = dt.Rows(0)("Name").ToString
                lblAccYear.Text = dt.Rows(0)("AcademicYear").ToString
                lblTerm.Text = dt.Rows(0)("TermName").ToString
            Else
                ' The labels are cleared so that values from an earlier search are not left beside
                ' the error.
                lblClass.Text = ""
                lblDorm.Text = ""
                lblScholraship.Text = ""
                lblAccYear.Text = ""
                lblTerm.Text = ""
                pnlError.Visible = True
                lblError.Text = "This Student has not registered for current term"
            End If

        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could Not be found, please enter StudentID or Search for it"
        End Try

    End Sub

End Class

' Looks up one student by the ID typed into the page and shows their name and the class,
' dormitory, scholarship, academic year and term from their class record. The find button drives
' everything. It reads the school from GetUser, loads the student for that school, then fetches
' the class list by student ID alone. Success hides the error panel, while a missing class row or
' any exception shows it with a message.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Public Class myTeacher_Classes_ClassDetails
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected lblError As Global.System.Web.UI.WebControls.Label
    Protected pnlError As Global.System.Web.UI.WebControls.Panel
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFind As Global.System.Web.UI.WebControls.Button
    Protected lblName As Global.System.Web.UI.WebControls.Label
    Protected lblDorm As Global.System.Web.UI.WebControls.Label
    Protected lblScholraship As Global.System.Web.UI.WebControls.Label
    Protected Label1 As Global.System.Web.UI.WebControls.Label
    Protected lblClass As Global.System.Web.UI.WebControls.Label
    Protected lblAccYear As Global.System.Web.UI.WebControls.Label
    Protected lblTerm As Global.System.Web.UI.WebControls.Label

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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnFind_Click(sender As Object, e As System.EventArgs)
        Dim _GetUser As GetUser = New GetUser()
        ' The school ID scopes only the student lookup; the class list call below is given the
        ' student ID with no school.
        Dim _schoolID As String = _GetUser.SchoolID

        Dim _studentID As String = txtStudentID.Text

        Try
            Dim _Data As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(_studentID, _schoolID)
            ' The name reads "Surname, FirstName OtherName". With an empty OtherName the label
            ' ends in a trailing space.
            lblName.Text = _Data.Surname & ", " & _Data.FirstName & " " & _Data.OtherName
            Dim classMgt As ClassesManager = New ClassesManager
            ' The ID is read again from the text box, which is the same value as _studentID.
            Dim dt As DataTable = classMgt.getClassList(txtStudentID.Text)
            ' Only the first row is shown. With no rows, the class, dorm, scholarship, year and
            ' term labels are emptied.
            If dt.Rows.Count > 0 Then
                pnlError.Visible = False
                lblClass.Text = dt.Rows(0).Item("ClassName").ToString
                lblDorm.Text = dt.Rows(0).Item("Dormitory").ToString
                lblScholraship.Text = dt.Rows(0).Item("Name").ToString
                lblAccYear.Text = dt.Rows(0).Item("AcademicYear").ToString
                lblTerm.Text = dt.Rows(0).Item("TermName").ToString
            Else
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

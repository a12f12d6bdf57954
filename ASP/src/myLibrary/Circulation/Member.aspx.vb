' Registers or updates a library member from a form. On first load the member-type list is filled
' and Student is preselected. Load copies a student's record from the current user's school into
' the form and locks the card number to the student ID. Save builds a Members record with
' normalised casing and inserts it, falling back to Update on a SQL duplicate-key error, and
' clears the form after either succeeds.
Imports VelveRia.Classes

Partial Class myLibrary_Circulation_Member
    Inherits Utilities.BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            loadCombo()
            radStudent.Checked = True
            txtID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Others is rejected before the type checks, and the final branch runs only when no radio
    ''' button is checked.
    ''' </summary>
    Protected Sub btnLoad_Click(sender As Object, e As EventArgs)
        If radOthers.Checked Then
            Utilities.Alert.Show("You can only load for Students and Lecturers")
            Exit Sub
        End If
        If radStudent.Checked Then
            getStudent(txtID.Text)
        ElseIf radLect.Checked Then
            getLecturer(txtID.Text)
        Else
            Utilities.Alert.Show("Choose a Member Type first")
        End If
    End Sub
    Private Sub getStudent(ByVal studentID As String)
        Dim u As New Utilities.GetUser
        Dim schoolID As String = u.SchoolID
        Try
            Dim stu As Data.School.Students = Data.School.Students.Get(studentID, schoolID)
            txtCardNumber.Text = stu.StudentID
            txtCardNumber.Enabled = False
            txtFirstName.Text = stu.FirstName
            txtLastName.Text = stu.Surname
            txtOtherName.Text = stu.OtherName
            txtAddress.Text = stu.PostAddress
            txtEmail.Text = stu.Email
        Catch
            Utilities.Alert.Show("Student with this ID does not Exist")
            txtCardNumber.Enabled = True
            txtID.Focus()
        End Try
    End Sub
    Private Sub getLecturer(ByVal lectID As String)

    End Sub

    Private Sub loadCombo()
        ' Sorting on Default_flg descending puts the flagged default type first, so it becomes the
        ' initial selection.
        Dim sql As String = "Select TypeID, Description from iLibrary.MemberTypes Order By Default_flg desc"
        Dim utils As New Utilities.Utils
        utils.PopulateCombos(dopMemberType, sql)
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim Member As New Data.Library.Members
        Dim fx As New Utilities.StringFunctions
        Member.MemberID = txtCardNumber.Text
        Member.IsApproved = True
        Member.FirstName = fx.Title(txtFirstName.Text)
        Member.LastName = fx.Title(txtLastName.Text)
        Member.OtherName = fx.Title(txtOtherName.Text)
        Member.MailAddress = fx.Upper(txtAddress.Text)
        Member.MemberType = dopMemberType.SelectedValue
        Member.Phone = txtPhone.Text
        Member.Email = fx.Lower(txtEmail.Text)
        ' A duplicate-key Insert failure is treated as an existing member and retried as Update.
        ' Fields are cleared only after a successful save.
        Try
            Member.Insert()
            ClearFields()
        Catch ex As Exception When IsDuplicateKey(ex)
            ' An exception from Update is not handled by the Catch below, so it leaves the handler
            ' without an alert.
            Member.Update()
            ClearFields()
        Catch
            Utilities.Alert.Show("Member could not be saved")
        End Try

    End Sub
    Private Function IsDuplicateKey(ByVal ex As Exception) As Boolean
        ' Walks the InnerException chain because the SqlException may be wrapped; 2627 and 2601
        ' are SQL Server's unique constraint and unique index violation numbers.
        Dim cur As Exception = ex
        Do While cur IsNot Nothing
            Dim sqlEx As System.Data.SqlClient.SqlException = TryCast(cur, System.Data.SqlClient.SqlException)
            If sqlEx IsNot Nothing AndAlso (sqlEx.Number = 2627 OrElse sqlEx.Number = 2601) Then Return True
            cur = cur.InnerException
        Loop
        Return False
    End Function
    Private Sub ClearFields()
        txtCardNumber.Text = ""
        txtCardNumber.Enabled = True
        txtAddress.Text = ""
        txtEmail.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtOtherName.Text = ""
        txtPhone.Text = ""
        txtID.Text = ""
        txtID.Focus()

    End Sub
End Class

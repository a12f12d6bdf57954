''' <summary>
''' Records, edits and deletes the external exams of one student, limited to the current user's
''' school. The student is chosen by ID through btnFind_Click, which shows the student's name,
''' reveals the display panel and binds the grid through FillData. A student ID can also arrive by
''' session or by the ExamID and std query values, and in both cases Page_Load runs that same
''' lookup. hdnExamID holds the ID of the entry being edited across postbacks: when it is filled
''' btnSave_Click updates that entry, and otherwise it generates a new ID and inserts. Editing a
''' grid row passes its keys through session to ExtExamDetails.aspx, and the next load of this page
''' that finds StudentID in session reads it and removes all three keys.
''' </summary>
Public Class myRecords_Students_ExternalExams
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnExamID As System.Web.UI.WebControls.HiddenField
    Protected hdnPercnt As System.Web.UI.WebControls.HiddenField
    Protected lblError As System.Web.UI.WebControls.Label
    Protected pnlError As System.Web.UI.WebControls.Panel
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected txtStudentID As System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator5 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFind As System.Web.UI.WebControls.Button
    Protected txtName As System.Web.UI.WebControls.TextBox
    Protected Label1 As System.Web.UI.WebControls.Label
    Protected dopExExam As System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtLocation As System.Web.UI.WebControls.TextBox
    Protected bdpexamdate As BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator3 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtComment As System.Web.UI.WebControls.TextBox
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected pnlDisplay As System.Web.UI.WebControls.Panel
    Protected grd As System.Web.UI.WebControls.GridView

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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This check runs on every request, postbacks included, so the keys are removed straight
        ' after use and the lookup happens only once per hand-off.
        If Session("StudentID") IsNot Nothing Then
            txtStudentID.Text = Session("StudentID").ToString
            btnFind_Click(sender, e)
            Session.Remove("StudentID")
            Session.Remove("StdExamID")
            Session.Remove("ExtID")
        End If
        ' Filling the combo and prefilling from the query string run only on the first request, so
        ' a postback keeps the exam selected and the values typed.
        If Not IsPostBack Then
            loadCombo()

            Try

                Dim examID As String = Request.QueryString("ExamID")
                Dim stdID As String = Request.QueryString("std")
                Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
                ' Both values must be present. The student lookup runs first because getStdExams
                ' reads txtStudentID to fetch the entry.
                If Not String.IsNullOrEmpty(examID) And Not String.IsNullOrEmpty(stdID) Then
                    txtStudentID.Text = stdID
                    btnFind_Click(sender, e)
                    getStdExams(examID, SchoolID)
                End If
            Catch

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills the exam drop-down from the current school's external exams. btnSave_Click stores its
    ''' SelectedValue as ExtExamID.
    ''' </summary>
    Private Sub loadCombo()
        Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim sql As String = "Select ExamID, ExamName from velveRia.ExternalExams where SchoolID = '" & SchoolID & "'"
        Dim obj As New VelveRia.Classes.Utilities.Utils
        obj.PopulateCombos(dopExExam, sql)
    End Sub

    ''' <summary>
    ''' Loads one saved entry into the form and sets hdnExamID, which turns the next save into an
    ''' update.
    ''' </summary>
    Private Sub getStdExams(ByVal examID As String, ByVal schoolID As String)
        Dim o As VelveRia.Classes.Data.School.StudentExternalExams = VelveRia.Classes.Data.School.StudentExternalExams.Get(examID, txtStudentID.Text, schoolID)
        txtLocation.Text = o.Location
        ' loadCombo must have run first so the value exists in the list. A value missing from the
        ' list raises an exception, which the Catch in Page_Load absorbs.
        dopExExam.SelectedValue = o.ExtExamID
        bdpexamdate.SelectedDate = Convert.ToDateTime(o.ExamDate)
        txtComment.Text = o.Comment
        hdnExamID.Value = examID

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim o As New VelveRia.Classes.Data.School.StudentExternalExams
        Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID

        ' A filled hdnExamID means an existing entry is being edited. An empty one means a new
        ' entry, whose ID comes from GenerateID.
        If hdnExamID.Value.Length > 0 Then
            o.ExamID = hdnExamID.Value
        Else
            Dim genID As New VelveRia.Classes.Utilities.GenerateID("SE", "", "StudentExternalExams", "ExamID", 3, 7)
            o.ExamID = genID.getID(5, "velveria")
        End If
        o.SchoolID = SchoolID
        o.StudentID = txtStudentID.Text
        o.ExtExamID = dopExExam.SelectedValue
        o.Location = txtLocation.Text
        o.ExamDate = bdpexamdate.SelectedDate
        o.Comment = txtComment.Text

        ' The same test as above chooses between insert and update.
        If hdnExamID.Value.Length <= 0 Then
            o.Insert()
        Else
            o.Update()
        End If
        ' The grid is rebound before clear runs, so it shows the saved row. clear then empties
        ' hdnExamID, so the next save inserts.
        FillData()
        clear()

    End Sub

    ''' <summary>
    ''' Searches by school and the current student ID only, so the grid lists every external exam
    ''' entry of that student.
    ''' </summary>
    Private Sub FillData()
        Dim o As New VelveRia.Classes.Data.School.StudentExternalExams
        o.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        o.StudentID = txtStudentID.Text

        Dim arr As VelveRia.Classes.Data.School.StudentExternalExams() = VelveRia.Classes.Data.School.StudentExternalExams.Search(o)

        grd.DataSource = arr
        grd.DataBind()

    End Sub

    ''' <summary>
    ''' Student ID, name and grid stay as they are, so more exams can be entered for the same
    ''' student.
    ''' </summary>
    Private Sub clear()
        txtLocation.Text = ""
        txtComment.Text = ""
        dopExExam.SelectedIndex = -1
        bdpexamdate.Clear()
        hdnExamID.Value = ""
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        ' Key 0 is the entry ID, the same ID Get and hdnExamID use.
        Dim id As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim obj As VelveRia.Classes.Data.School.StudentExternalExams = VelveRia.Classes.Data.School.StudentExternalExams.Get(id, txtStudentID.Text, SchoolID)
            obj.Delete()
            ' If the deleted entry is the one loaded in the form, the form is reset so a later
            ' save does not update a removed record.
            If hdnExamID.Value = id Then
                clear()
            End If
            FillData()
        Catch
            ' Any failure, whether in Get, Delete or rebinding, shows this one message.
            pnlError.Visible = True
            lblError.Text = "Exam entry could not be deleted"
        End Try

    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Try
            Dim o As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, SchoolID)
            pnlDisplay.Visible = True
            ' Disabling Find after a successful lookup locks the page to this student.
            btnFind.Enabled = False
            ' Builds the name as surname, a comma, then first and other names separated by spaces.
            txtName.Text = o.Surname & ", " & o.FirstName & " " & o.OtherName
            FillData()

        Catch
            ' Any exception, including an unknown ID, shows this message and keeps the display
            ' panel hidden.
            pnlError.Visible = True
            lblError.Text = "Student ID could not be found"
        End Try

    End Sub

    ''' <summary>
    ''' The grid is not edited in place. Instead, the entry ID (key 0), the external exam ID (key 1)
    ''' and the student ID go into session, and the user is redirected to ExtExamDetails.aspx.
    ''' </summary>
    Protected Sub grd_RowEditing(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        Dim SchoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim id As String = grd.DataKeys(e.NewEditIndex).Values(0).ToString
        Dim extID As String = grd.DataKeys(e.NewEditIndex).Values(1).ToString


        Session.Add("StudentID", txtStudentID.Text)
        Session.Add("StdExamID", id)
        Session.Add("ExtID", extID)
        Response.Redirect("ExtExamDetails.aspx")
    End Sub


End Class

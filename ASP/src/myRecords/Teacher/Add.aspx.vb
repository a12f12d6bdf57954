' Serves a form that both adds and edits a teacher record. On the first request it fills the
' lookup lists and decides whether the teacher ID is generated or typed in. If a TeacherID query
' value is present, it loads that record and sets hdnEdit, which is how edit mode is carried
' across the postback. On submit, hdnEdit chooses between update and insert. Both paths copy the
' form into a Staff object with the same string normalisation and redirect to Emergency.aspx with
' the teacher ID only when the save succeeds.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Public Class myRecords_Teacher_Add
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnTeacherID As System.Web.UI.WebControls.HiddenField
    Protected hdnEdit As System.Web.UI.WebControls.HiddenField
    Protected txtTeacherID As System.Web.UI.WebControls.TextBox
    Protected txtSurname As System.Web.UI.WebControls.TextBox
    Protected rfvSurname As System.Web.UI.WebControls.RequiredFieldValidator
    Protected dopTitle As System.Web.UI.WebControls.DropDownList
    Protected txtFirstname As System.Web.UI.WebControls.TextBox
    Protected rfvFirstname As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtOthername As System.Web.UI.WebControls.TextBox
    Protected txtPreviousName As System.Web.UI.WebControls.TextBox
    Protected bdpBirthDate As BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected radGender As System.Web.UI.WebControls.RadioButtonList
    Protected rfvGender As System.Web.UI.WebControls.RequiredFieldValidator
    Protected radStatus As System.Web.UI.WebControls.RadioButtonList
    Protected rfvStatus As System.Web.UI.WebControls.RequiredFieldValidator
    Protected drpJobTitle As System.Web.UI.WebControls.DropDownList
    Protected rfvJobTitle As System.Web.UI.WebControls.RequiredFieldValidator
    Protected bdpDOR As BasicFrame.WebControls.BasicDatePicker
    Protected rfvDOR As System.Web.UI.WebControls.RequiredFieldValidator
    Protected radResidence As System.Web.UI.WebControls.RadioButtonList
    Protected txtPost As System.Web.UI.WebControls.TextBox
    Protected txtEmail As System.Web.UI.WebControls.TextBox
    Protected rfvEmail As System.Web.UI.WebControls.RequiredFieldValidator
    Protected revEmail As System.Web.UI.WebControls.RegularExpressionValidator
    Protected txtPhone As System.Web.UI.WebControls.TextBox
    Protected rfvPhone As System.Web.UI.WebControls.RequiredFieldValidator
    Protected cvPhone As System.Web.UI.WebControls.CompareValidator
    Protected drpReligion As System.Web.UI.WebControls.DropDownList
    Protected drpMaritalStatus As System.Web.UI.WebControls.DropDownList
    Protected drpCountry As System.Web.UI.WebControls.DropDownList
    Protected dopHighestEduction As System.Web.UI.WebControls.DropDownList
    Protected txtSSNITNO As System.Web.UI.WebControls.TextBox
    Protected txtSSNITName As System.Web.UI.WebControls.TextBox
    Protected txtRegNo As System.Web.UI.WebControls.TextBox
    Protected btnSave As System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Read from the current user once per page instance and used as the school key for every Get,
    ''' Insert and Update on this page.
    ''' </summary>
    Private schID As String = New GetUser().SchoolID

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Setup runs only on the first request, so a postback keeps the user's entries instead of
        ' reloading them.
        If Not Page.IsPostBack Then
            fillCombo()
            enTeacherID()
            Dim teacherID As String = Request.QueryString("TeacherID")
            If Not String.IsNullOrEmpty(teacherID) Then
                hdnTeacherID.Value = teacherID
                txtTeacherID.Text = hdnTeacherID.Value
                ' Must follow fillCombo, because fillValues selects values in lists that have to
                ' be populated first.
                fillValues(teacherID)
            End If
        End If
    End Sub

    Private Sub fillCombo()
        Dim countrySql As String = "Select CountryID, Country from velveRia.Country"
        Dim religionSql As String = "Select Religion from velveRia.Religion"
        Dim titleSql As String = "select ID,Title from  velveria.Titles order by ID asc"
        Dim postionSql As String = "select PosID,Position from velveria.StaffPositions"
        Dim eduSql As String = "select ID,level from velveria.EducationLevel"
        Dim u As Utils = New Utils
        u.PopulateCombos(drpCountry, countrySql)
        u.PopulateCombos(drpReligion, religionSql)
        u.PopulateCombos(dopTitle, titleSql)
        u.PopulateCombos(drpJobTitle, postionSql)
        u.PopulateCombos(dopHighestEduction, eduSql)
        ' Preselects the school's own country after the country list is filled; a loaded record
        ' can override this in fillValues.
        drpCountry.SelectedValue = (New Services.DataUtil).countryID((New GetUser).SchoolID)
    End Sub

    ''' <summary>
    ''' Locks the ID box and fills it with a generated ID when generation applies; otherwise the
    ''' user must type the ID.
    ''' </summary>
    Private Sub enTeacherID()
        If genID() = False Then
            txtTeacherID.Enabled = True
            Exit Sub
        Else
            txtTeacherID.Enabled = False
            genTeacherID()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the school's GenerateID flag is True and its "staff" ID format is
    ''' non-empty. For example, a flag of True with an empty format gives False. Any exception while
    ''' loading the school or format also gives False, so the user types the ID.
    ''' </summary>
    Private Function genID() As Boolean
        Dim schoolID As String = (New GetUser).SchoolID
        Try
            Dim sch As VelveRia.Classes.Data.School.School = VelveRia.Classes.Data.School.School.Get(schoolID)
            Dim id As IDFormat = IDFormat.Get("staff", schoolID)

            If sch.GenerateID.Value = True AndAlso id.IDFormatProperty.Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try

    End Function

    Protected Sub btnSubmit_Click(sender As Object, e As EventArgs)
        ' Validate runs every validator first, so IsValid reflects all of them before anything is
        ' saved.
        Page.Validate()
        If Not Page.IsValid Then Exit Sub
        ' hdnEdit is non-empty only after fillValues loaded a record, so a non-empty value means
        ' update and an empty one means insert.
        If hdnEdit.Value.Length > 0 Then
            If updateTeacher(hdnTeacherID.Value) = True Then
                ' On a failed save there is no redirect and no message, and the page simply
                ' re-renders.
                Response.Redirect("Emergency.aspx?TeacherID=" & hdnTeacherID.Value)
            End If
        Else
            If saveNewTeacher() Then
                Response.Redirect("Emergency.aspx?TeacherID=" & txtTeacherID.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' If any step in the outer block throws, hdnEdit is cleared, so a later submit inserts rather
    ''' than updates. Fields assigned before the failure stay filled.
    ''' </summary>
    Private Sub fillValues(teacherid As String)
        Try
            Dim t As Staff = Staff.Get(teacherid, schID)
            hdnTeacherID.Value = t.TeacherID
            txtSurname.Text = t.Surname
            txtFirstname.Text = t.Firstname
            txtPhone.Text = t.Phone
            txtPost.Text = t.PostAddress
            txtOthername.Text = t.OtherNames
            txtEmail.Text = t.Email
            ' Only country and job title are checked against their lists; setting SelectedValue on
            ' the other lists to a value they lack throws and falls to the outer Catch.
            If drpCountry.Items.FindByValue(t.CountryID) IsNot Nothing Then drpCountry.SelectedValue = t.CountryID
            If drpJobTitle.Items.FindByValue(t.JobTitle) IsNot Nothing Then drpJobTitle.SelectedValue = t.JobTitle
            drpReligion.SelectedValue = t.Religion
            drpMaritalStatus.SelectedValue = t.MaritalStatus
            radResidence.SelectedValue = t.Residence
            radGender.SelectedValue = t.Gender
            bdpDOR.SelectedDate = t.HireDate.Value
            dopTitle.SelectedValue = t.TitleID.ToString
            radStatus.SelectedValue = t.Status
            txtPreviousName.Text = t.PerviousName
            ' Wrapped separately, so a missing or bad birth date leaves the picker empty without
            ' cancelling edit mode.
            Try
                bdpBirthDate.SelectedDate = t.BirthDate.Value
            Catch
            End Try

            txtSSNITNO.Text = t.SSNITNo
            txtSSNITName.Text = t.SSNITName
            txtRegNo.Text = t.RegNo
            dopHighestEduction.SelectedValue = t.QualificationID.ToString
            hdnEdit.Value = "true"
        Catch
            hdnEdit.Value = ""
        End Try
    End Sub

    ''' <summary>
    ''' Asks IDManager for the next staff ID and shows it in the locked ID box.
    ''' </summary>
    Private Sub genTeacherID()
        Dim t As String = New IDManager().genStaffID()
        txtTeacherID.Text = t
    End Sub

#Region "Save New staff"
    Private Function saveNewTeacher() As Boolean
        Dim s As New Staff
        Dim sf As New StringFunctions

        ' No validator is declared for the ID box, so an empty ID is caught here and the user is
        ' alerted.
        If txtTeacherID.Text.Length <= 0 Then
            Alert.Show("Please Enter Teacher ID")
            txtTeacherID.Focus()
            Return False
        End If
        ' updateTeacher applies the same Upper, Title and Lower calls, so new and edited records
        ' store these fields in the same form.
        s.TeacherID = sf.Upper(txtTeacherID.Text)
        s.SchoolID = schID
        s.Surname = sf.Title(txtSurname.Text)
        s.Firstname = sf.Title(txtFirstname.Text)
        s.CountryID = drpCountry.SelectedValue
        s.OtherNames = sf.Title(txtOthername.Text)
        s.Gender = radGender.SelectedValue
        s.Email = sf.Lower(txtEmail.Text)
        s.PostAddress = sf.Title(txtPost.Text)
        s.Phone = txtPhone.Text
        s.MaritalStatus = drpMaritalStatus.SelectedValue
        s.Religion = drpReligion.SelectedValue
        s.Residence = radResidence.SelectedValue
        s.Status = radStatus.SelectedValue
        s.JobTitle = drpJobTitle.SelectedValue
        s.HireDate = bdpDOR.SelectedDate
        ' Integer.Parse runs outside the Try, so a non-numeric title or qualification value throws
        ' instead of returning False.
        s.TitleID = Integer.Parse(dopTitle.SelectedValue)
        s.PerviousName = txtPreviousName.Text
        s.BirthDate = bdpBirthDate.SelectedDate
        s.SSNITNo = txtSSNITNO.Text
        s.SSNITName = txtSSNITName.Text
        s.RegNo = txtRegNo.Text
        s.QualificationID = Integer.Parse(dopHighestEduction.SelectedValue)
        ' Only Insert is guarded; if it fails, the method returns False and the caller skips the
        ' redirect.
        Try
            s.Insert()
            Return True
        Catch
            Return False
        End Try
    End Function
#End Region

#Region "UpdateStaff"
    ''' <summary>
    ''' Loads the stored record first, so any fields the form does not set keep their saved values.
    ''' The key comes from hdnTeacherID, not the ID box, and a failing Get throws because it sits
    ''' outside the Try.
    ''' </summary>
    Private Function updateTeacher(teacherID As String) As Boolean
        Dim s As Staff = Staff.Get(teacherID, schID)
        Dim sf As New StringFunctions
        s.TeacherID = hdnTeacherID.Value
        s.SchoolID = schID
        s.Surname = sf.Title(txtSurname.Text)
        s.Firstname = sf.Title(txtFirstname.Text)
        s.CountryID = drpCountry.SelectedValue
        s.OtherNames = sf.Title(txtOthername.Text)
        s.Gender = radGender.SelectedValue
        s.Email = sf.Lower(txtEmail.Text)
        s.PostAddress = sf.Title(txtPost.Text)
        s.Phone = txtPhone.Text
        s.MaritalStatus = drpMaritalStatus.SelectedValue
        s.Religion = drpReligion.SelectedValue
        s.Residence = radResidence.SelectedValue
        s.Status = radStatus.SelectedValue
        s.JobTitle = drpJobTitle.SelectedValue
        s.HireDate = bdpDOR.SelectedDate
        s.TitleID = Integer.Parse(dopTitle.SelectedValue)
        s.PerviousName = txtPreviousName.Text
        s.BirthDate = bdpBirthDate.SelectedDate
        s.SSNITNo = txtSSNITNO.Text
        s.SSNITName = txtSSNITName.Text
        s.RegNo = txtRegNo.Text
        s.QualificationID = Integer.Parse(dopHighestEduction.SelectedValue)
        Try
            s.Update()
            Return True
        Catch
            Return False
        End Try
    End Function
#End Region
End Class

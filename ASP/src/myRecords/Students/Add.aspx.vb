' A web form that creates a new student record or edits an existing one, then sends the user on to
' the guardian page. On first load it fills the dropdowns for the signed-in user's school, loads
' the student named in the query string if there is one, and decides whether the student ID is
' typed or generated. Hidden fields carry the edit and generate modes across postbacks. On
' continue, the input is checked, the student is inserted or updated, any uploaded photo is
' stored, and the browser is redirected with the final ID.
Imports VelveRia.Classes
Imports VelveRia.Classes.Logic
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports System.Web.UI.WebControls
Partial Class myRecords_Students_Add
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Shared by Page_Load, which asks whether IDs are generated, and AssignStudent, which asks for
    ''' a generated ID.
    ''' </summary>
    Dim obStdBL As New StudentBLL

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Setup runs only on the first request, so postbacks don't reset what the user has
        ' entered.
        If Not IsPostBack Then
            ' The lists must be filled before fillValues, because fillValues selects values inside
            ' them.
            fillCombo()
            ' A StudentID in the query string means edit mode, but fillValues sets hdnUpdate to
            ' "true" only if the record loads.
            If Not Request.QueryString("StudentID") Is Nothing Then
                hdnStudentID.Value = Request.QueryString("StudentID")
                fillValues(hdnStudentID.Value)

            Else
                ' Any hdnUpdate value other than "true" makes AssignStudent insert rather than
                ' update.
                hdnUpdate.Value = "false"
                dbDOA.SelectedDate = Date.Today

            End If
            ' When IDs are not generated, the user must type one, so the ID panel is shown.
            ' Otherwise hdnGenerate tells isValid and AssignStudent to ignore the typed ID.
            If Not obStdBL.generateID Then
                pnlID.Visible = True
                txtStudentID.Focus()
            Else
                hdnGenerate.Value = "true"
                pnlID.Visible = False
                txtSurname.Focus()
            End If
            ' Runs after hdnStudentID may have been set, so the step links carry the loaded ID.
            setNav()
        End If
    End Sub

    Private Sub fillCombo()
        ' The school ID limits the dormitory, class, scholarship and program lists. City, country,
        ' religion and language lists are not filtered by school.
        Dim SchID As String = (New GetUser).SchoolID
        Dim drpCitySql As String = "Select CityID, City from velveRia.City"
        Dim drpCountrySql As String = "Select CountryID, Country from velveRia.Country"
        Dim drpRelSql As String = "Select ID, Religion from velveRia.Religion Order By sortOrder"
        Dim drpLangSql As String = "Select LanguageID, Language from velveRia.Language"
        Dim drpDormSql As String = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" & SchID & "'"
        Dim drpClassSql As String = "Select ClassID, ClassName from velveRia.Classes Where SchoolID = '" & SchID & "' Order By sortIndex"
        Dim drpScholSql As String = "select ScholarshipID,Name from velveria.Scholarships where SchoolID = '" & SchID & "'"
        Dim drpProgSql As String = "select ProgramID, ProgramName from velveria.EduPrograms Where SchoolID='" & SchID & "'"
        Dim objUtils As New Utils
        objUtils.PopulateCombos(Me.drpCountry, drpCountrySql)
        objUtils.PopulateCombos(Me.drpReligion, drpRelSql)
        objUtils.PopulateCombos(Me.drpLanguage, drpLangSql)
        objUtils.PopulateCombos(Me.drpCity, drpCitySql)
        objUtils.PopulateCombos(Me.drpDorm, drpDormSql)
        objUtils.PopulateCombos(drpStudyOption, drpClassSql)
        objUtils.PopulateCombos(dopScholarship, drpScholSql)
        objUtils.PopulateCombos(dopProgram, drpProgSql)
        ' A new student defaults to the school's country; fillValues overwrites this for an
        ' existing student.
        drpCountry.SelectedValue = (New Utilities.Services.DataUtil).countryID((New GetUser).SchoolID)
        ' Called directly so the denomination list matches whichever religion is selected first;
        ' the handler ignores both arguments.
        drpReligion_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Clears the denomination list and refills it only when the selected religion value parses as
    ''' an integer. For example, "3" gives a query ending "RelID = 3", while an empty or non-numeric
    ''' value leaves the list empty. The handler also serves as the religion dropdown's change
    ''' event.
    ''' </summary>
    Protected Sub drpReligion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myReligion As String = drpReligion.SelectedValue
        Dim relID As Long
        Dim objUtils As New utils
        objUtils.removeElements(dopDeno)
        If Long.TryParse(myReligion, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, relID) Then
            ' The ID is formatted with the invariant culture so the number appears as plain digits
            ' in the query.
            Dim sqlDeno As String = "Select ID, Denomination from velveria.Denomination Where RelID = " & relID.ToString(Globalization.CultureInfo.InvariantCulture)
            objUtils.PopulateCombos(Me.dopDeno, sqlDeno)
        End If
        dopDeno.Focus()
    End Sub


    ''' <summary>
    ''' Loads the student for the user's school and copies each field into the form. Any exception,
    ''' from Get or from selecting a value, jumps to Catch, which clears hdnUpdate so a later save
    ''' inserts and re-enables the ID box. Fields set before the failure keep their values.
    ''' </summary>
    Private Sub fillValues(ByVal studentid As String)
        Try
            Dim objStd As Students = Students.Get(studentid, (New GetUser).SchoolID)
            hdnStudentID.Value = objStd.StudentID
            txtStudentID.Text = objStd.StudentID
            txtSurname.Text = objStd.Surname
            txtFirstName.Text = objStd.FirstName
            txtOtherNames.Text = objStd.OtherName
            txtEmail.Text = objStd.Email
            txtNationalID.Text = objStd.NationalIDCardNo
            txtPhone.Text = objStd.PhoneNo
            txtPOB.Text = objStd.Pob
            txtPostAdd.Text = objStd.PostAddress
            drpCountry.SelectedValue = objStd.CountryID
            drpLanguage.SelectedValue = objStd.LanguageID
            radGender.SelectedValue = objStd.Gender
            drpCity.SelectedValue = objStd.CityID
            ' A missing date leaves its picker empty, and the rest still loads.
            dbDOA.SelectedValue = objStd.Doa
            dbDOB.SelectedValue = objStd.Dob
            txtNotes.Text = objStd.Notes
            ' Religion is stored by name and the dropdown holds IDs, so the name is mapped to an
            ' ID here. AssignStudent maps it back the other way.
            drpReligion.SelectedValue = Utilities.FieldNames.RelgionID(objStd.Religion)
            ' The denomination list is refilled for the student's religion before its value is set.
            drpReligion_SelectedIndexChanged(Nothing, Nothing)
            dopDeno.SelectedValue = Utilities.FieldNames.DenominationID(objStd.Denomination)
            txtPrevSch.Text = objStd.PrevSch
            txtPreClass.Text = objStd.PrevClass
            ' The dormitory dropdown is loaded from HouseID, while the day/boarding choice is
            ' derived from whether DormID is empty.
            drpDorm.SelectedValue = objStd.HouseID
            ' An empty DormID means a day student ("false"); any other value means boarding
            ' ("true").
            If objStd.DormID = "" Then
                radDayBoarding.SelectedValue = "false"
            Else
                radDayBoarding.SelectedValue = "true"
            End If
            drpStudyOption.SelectedValue = objStd.FirstClassID
            txtTest.Text = objStd.PlacementTest.ToString()
            dopScholarship.SelectedValue = objStd.ScholarshipID
            ' Locking the ID in edit mode keeps the update aimed at the record that was loaded.
            txtStudentID.Enabled = False
            hdnUpdate.Value = "true"

        Catch
            hdnUpdate.Value = ""
            txtStudentID.Enabled = True

        End Try


    End Sub
    ''' <summary>
    ''' Treats a successful Students.Get as proof that the ID is taken. Any exception from the
    ''' lookup is reported as the ID being available.
    ''' </summary>
    Protected Sub btnCheckID_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If txtStudentID.Text = "" Then
            lblCheckID.ForeColor = Drawing.Color.Red
            lblCheckID.Text = "Enter a Student ID"
        Else
            Dim studentID As String = txtStudentID.Text
            Dim schoolID As String = (New GetUser).SchoolID
            Try
                Dim studexist As Students = Students.Get(studentID, schoolID)

                lblCheckID.ForeColor = Drawing.Color.Red
                lblCheckID.Text = "There is already a Student with this StudentID. " & studentID & " is not Available!"
            Catch
                lblCheckID.ForeColor = Drawing.Color.Green
                lblCheckID.Text = "Student ID is available"
            End Try

        End If

    End Sub
#Region "save"
    ''' <summary>
    ''' Saves the form and reports success, choosing insert or update by hdnUpdate. On insert, empty
    ''' optional boxes are simply left unset. On update, the stored record is re-read and empty
    ''' boxes set those fields to Nothing, so clearing a box clears the stored value. On failure it
    ''' shows the exception message and returns False.
    ''' </summary>
    Private Function AssignStudent() As Boolean
        Dim utils As New StringFunctions
        Dim schoolID As String = (New GetUser).SchoolID
        If hdnUpdate.Value <> "true" Then
            Dim objStd As New Students
            objStd.SchoolID = schoolID
            objStd.Graduated = False
            objStd.Surname = utils.Title(txtSurname.Text)
            objStd.FirstName = utils.Title(txtFirstName.Text)
            If txtOtherNames.Text.Length > 0 Then objStd.OtherName = utils.Title(txtOtherNames.Text)
            objStd.Gender = Me.radGender.SelectedValue
            objStd.CountryID = Me.drpCountry.SelectedValue
            ' The first term is fixed at creation to the current term; the update path never
            ' changes it.
            objStd.FirstTermID = (New Utilities.Services.DataUtil).currentTermID

            objStd.MaritalStatus = "Single"

            ' A picker with no date may throw here. The empty Catch leaves the date unset so the
            ' save still proceeds.
            Try
                objStd.Dob = dbDOB.SelectedDate
            Catch
            End Try
            Try
                objStd.Doa = dbDOA.SelectedDate
            Catch
            End Try
            objStd.Pob = utils.Title(txtPOB.Text)
            If txtPostAdd.Text.Length > 0 Then objStd.PostAddress = utils.Upper(txtPostAdd.Text)
            If txtEmail.Text.Length > 0 Then objStd.Email = utils.Lower(txtEmail.Text)
            If txtPhone.Text.Length > 0 Then objStd.PhoneNo = txtPhone.Text
            If txtNotes.Text.Length > 0 Then objStd.Notes = txtNotes.Text
            If txtPassportNo.Text.Length > 0 Then objStd.PassportNo = utils.Upper(txtPassportNo.Text)
            If txtNationalID.Text.Length > 0 Then objStd.NationalIDCardNo = utils.Upper(txtNationalID.Text)
            If Me.dopProgram.SelectedValue.Length > 0 Then objStd.ProgramID = Me.dopProgram.SelectedValue
            objStd.CityID = Me.drpCity.SelectedValue

            objStd.Religion = Utilities.FieldNames.ReligionName(drpReligion.SelectedValue)
            objStd.Denomination = Utilities.FieldNames.DenominationName(dopDeno.SelectedValue)

            If txtPrevSch.Text.Length > 0 Then objStd.PrevSch = txtPrevSch.Text
            If txtPreClass.Text.Length > 0 Then objStd.PrevClass = txtPreClass.Text
            objStd.HouseID = drpDorm.SelectedValue
            ' DormID copies the dormitory dropdown only for boarders, while HouseID always takes
            ' it.
            If radDayBoarding.SelectedValue = "true" Then
                objStd.DormID = drpDorm.SelectedValue
            End If
            If txtTest.Text.Length > 0 Then objStd.PlacementTest = Convert.ToDouble(txtTest.Text)
            If dopScholarship.SelectedValue.Length > 0 Then objStd.ScholarshipID = dopScholarship.SelectedValue
            objStd.FirstClassID = drpStudyOption.SelectedValue
            objStd.LanguageID = drpLanguage.SelectedValue
            objStd.CreateDate = DateTime.Now
            ' Must come after FirstClassID, HouseID and ProgramID are set, because the generated
            ' ID is built from them. The ID is copied into the hidden field, used for the photo
            ' and redirect, and into the text box, which saveStatus reads.
            If hdnGenerate.Value = "true" Then
                Dim studID As String = obStdBL.getGeneratedStudentID(objStd.FirstClassID, objStd.HouseID, objStd.ProgramID)
                hdnStudentID.Value = studID
                Me.txtStudentID.Text = studID
                objStd.StudentID = studID
            Else
                ' Typed IDs are upper-cased in both places, so "ab12" is saved and redirected as
                ' "AB12".
                objStd.StudentID = utils.Upper(txtStudentID.Text)
                hdnStudentID.Value = utils.Upper(txtStudentID.Text)
            End If

            Try
                objStd.Insert()
                Return True
            Catch ex As Exception
                ' The message is shown here, and btnContinue then adds its own alert because False
                ' is returned.
                Alert.Show(ex.Message)
                Return False
            End Try
        Else
            Try
                ' Re-reading the record keeps fields this form doesn't edit, such as FirstClassID
                ' and FirstTermID. If Get fails, the outer Catch returns False without a message.
                Dim objStd As Students = Students.Get(hdnStudentID.Value, schoolID)
                objStd.Surname = utils.Title(txtSurname.Text)
                objStd.FirstName = utils.Title(txtFirstName.Text)
                If txtOtherNames.Text.Length > 0 Then
                    objStd.OtherName = utils.Title(txtOtherNames.Text)
                Else
                    objStd.OtherName = Nothing
                End If

                objStd.Gender = Me.radGender.SelectedValue
                objStd.CountryID = Me.drpCountry.SelectedValue
                objStd.MaritalStatus = "Single"

                Try
                    objStd.Dob = dbDOB.SelectedDate
                Catch
                End Try
                Try
                    objStd.Doa = dbDOA.SelectedDate
                Catch
                End Try
                objStd.Pob = utils.Title(txtPOB.Text)
                If txtPostAdd.Text.Length > 0 Then objStd.PostAddress = utils.Upper(txtPostAdd.Text)
                If txtEmail.Text.Length > 0 Then
                    objStd.Email = utils.Lower(txtEmail.Text)
                Else
                    objStd.Email = Nothing

                End If

                If txtPhone.Text.Length > 0 Then
                    objStd.PhoneNo = txtPhone.Text
                Else
                    objStd.PhoneNo = Nothing
                End If
                If txtNotes.Text.Length > 0 Then
                    objStd.Notes = txtNotes.Text
                Else
                    objStd.Notes = Nothing
                End If
                If txtPassportNo.Text.Length > 0 Then
                    objStd.PassportNo = utils.Upper(txtPassportNo.Text)
                Else
                    objStd.PassportNo = Nothing
                End If
                If txtNationalID.Text.Length > 0 Then
                    objStd.NationalIDCardNo = utils.Upper(txtNationalID.Text)
                Else
                    objStd.NationalIDCardNo = Nothing
                End If
                ' Unlike the text fields, an empty program selection keeps the stored program
                ' rather than clearing it.
                If Me.dopProgram.SelectedValue.Length > 0 Then objStd.ProgramID = Me.dopProgram.SelectedValue
                objStd.CityID = Me.drpCity.SelectedValue
                objStd.Religion = Utilities.FieldNames.ReligionName(drpReligion.SelectedValue)
                objStd.Denomination = Utilities.FieldNames.DenominationName(dopDeno.SelectedValue)

                If txtPrevSch.Text.Length > 0 Then
                    objStd.PrevSch = txtPrevSch.Text
                Else
                    objStd.PrevSch = Nothing
                End If
                If txtPreClass.Text.Length > 0 Then
                    objStd.PrevClass = txtPreClass.Text
                Else
                    objStd.PrevClass = Nothing
                End If

                objStd.HouseID = drpDorm.SelectedValue
                If radDayBoarding.SelectedValue = "true" Then
                    objStd.DormID = drpDorm.SelectedValue
                Else
                    ' Switching to a day student clears DormID but leaves HouseID set from the
                    ' dropdown.
                    objStd.DormID = Nothing
                End If
                If txtTest.Text.Length > 0 Then
                    objStd.PlacementTest = Convert.ToDouble(txtTest.Text)
                Else
                    objStd.PlacementTest = Nothing
                End If

                objStd.LanguageID = drpLanguage.SelectedValue

                Try
                    objStd.Update()
                    Return True
                Catch ex As Exception
                    Alert.Show(ex.Message)
                    Return False
                End Try
            Catch
                Return False
            End Try
        End If
    End Function
    ''' <summary>
    ''' Stores the raw bytes of the uploaded file against the given student ID, and does nothing
    ''' when no file was posted.
    ''' </summary>
    Private Sub savePassport(ByVal studentID As String)
        If ImageUpload.HasFile Then
            Utilities.Photo.PhotoManager.AddStudentPhoto(studentID, ImageUpload.FileBytes)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the school's default status setups and, if any exist, records the first one as the
    ''' student's status from now in the current term. Any failure is swallowed, so the caller gets
    ''' no signal.
    ''' </summary>
    Private Sub saveStatus()
        Dim ssS As New StudentStatusSetup
        ssS.SchoolID = (New GetUser).SchoolID
        ssS.IsDefault = True
        Try
            Dim dStatus As StudentStatusSetup() = StudentStatusSetup.Search(ssS)
            If dStatus.Length > 0 Then
                Dim objStudentStatus As New StudentStatuses
                Dim sid As New GenerateID("STD", "", "StudentStatuses", "StdStatusID", 4, 10)
                objStudentStatus.StdStatusID = sid.getID(7, "velveria")
                ' Reads the text box, which AssignStudent also fills with a generated ID, so both
                ' ID modes work here.
                objStudentStatus.StudentID = txtStudentID.Text
                objStudentStatus.StatusID = dStatus(0).StatusID
                objStudentStatus.TermID = (New Utilities.Services.DataUtil).currentTermID
                objStudentStatus.EffectiveFrom = DateTime.Now
                objStudentStatus.Notes = dStatus(0).StatusName
                objStudentStatus.Insert()
            End If

        Catch

        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Generated mode always passes; otherwise a non-empty typed ID is required. For example,
    ''' hdnGenerate "" with an empty ID box returns False.
    ''' </summary>
    Private Function isValid() As Boolean
        If hdnGenerate.Value = "true" Then Return True
        If txtStudentID.Text.Length > 0 Then
            Return True
        End If
        Return False
    End Function
    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If isValid() Then
            If AssignStudent() Then
                If Me.ImageUpload.HasFile Then
                    ' The photo is saved only after the record is saved, keyed by the hidden ID
                    ' that AssignStudent set on both the insert and update paths.
                    savePassport(hdnStudentID.Value)
                End If
                ' The hidden field is used because it holds the generated or upper-cased ID rather
                ' than the raw text typed.
                Response.Redirect("Guardian.aspx?StudentID=" & hdnStudentID.Value)

            Else
                Alert.Show("Student was not Saved! Please fill all fields")

            End If
        Else
            Alert.Show("Please Enter Student ID")
            txtStudentID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Points the four step links at their pages with the current student ID. Any non-empty "ed"
    ''' value is passed on as "&amp;ed=1", so ed=yes becomes ed=1.
    ''' </summary>
    Private Sub setNav()
        Dim edit As String = Request.QueryString("ed")
        If Not edit Is Nothing AndAlso edit <> "" Then
            hplGuadian.NavigateUrl = "Add.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
            hplEmergency.NavigateUrl = "Guardian.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
            hplPhoto.NavigateUrl = "StdPic.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
            hplHealthStatus.NavigateUrl = "HealthStatus.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
        Else
            hplGuadian.NavigateUrl = "Add.aspx?StudentID=" & hdnStudentID.Value
            hplEmergency.NavigateUrl = "Guardian.aspx?StudentID=" & hdnStudentID.Value
            hplPhoto.NavigateUrl = "StdPic.aspx?StudentID=" & hdnStudentID.Value
            hplHealthStatus.NavigateUrl = "HealthStatus.aspx?StudentID=" & hdnStudentID.Value

        End If
    End Sub

End Class

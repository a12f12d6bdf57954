' Captures a student's guardian as one step of the multi-page student form, reached with the
' student ID in the query string. First load fills the lookup lists, preselects the school's
' country and loads any stored guardian into the form. Submitting checks the required fields and
' changes the case of text fields, then tries an insert and falls back to an update. It can also
' copy the guardian into the emergency contact, and it then redirects to the emergency contact
' page, adding ed=1 when the update path ran.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services

Partial Class myRecords_Students_Guardian
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        If Not IsPostBack Then
            fillCombo()
            Dim studentid As String = Request.QueryString("StudentID")
            If Not String.IsNullOrEmpty(studentid) Then
                clear()
                hdnStudentID.Value = studentid
                fillValues(studentid)
                setNav()
            Else
                ' Without a student ID, the links to the other steps are hidden.
                pnlNav.Visible = False
            End If
        End If
    End Sub

    Private Sub setNav()
        hplGuadian.NavigateUrl = "Add.aspx?StudentID=" & hdnStudentID.Value
        hplEmergency.NavigateUrl = "Emergency.aspx?StudentID=" & hdnStudentID.Value
        hplPhoto.NavigateUrl = "StdPic.aspx?StudentID=" & hdnStudentID.Value
        hplHealthStatus.NavigateUrl = "HealthStatus.aspx?StudentID=" & hdnStudentID.Value
    End Sub

    Private Sub fillCombo()
        Dim query As String = "Select CountryID, Country from velveRia.Country"
        Dim queryTitle As String = "Select Title from velveRia.Titles"
        Dim queryGuard As String = "Select Religion from velveRia.Religion Order By sortOrder"
        Dim queryEducation As String = "Select Level,ID from velveRia.EducationLevel Order By ID"
        Dim objUtils As New Utils
        objUtils.PopulateCombos(drpCountry, query)
        objUtils.PopulateCombos(drpTitle, queryTitle)
        objUtils.PopulateCombos(drpReligion, queryGuard)
        objUtils.PopulateCombos(drpHighEdu, queryEducation)
        ' The school's country is a default that fillValues replaces when a stored guardian is
        ' found.
        drpCountry.SelectedValue = New DataUtil().countryID(New GetUser().SchoolID)
    End Sub

    Private Sub fillValues(ByVal studentid As String)
        Dim schoolid As String = New GetUser().SchoolID
        Try
            Dim guard As VelveRia.Classes.Data.School.Guardian = VelveRia.Classes.Data.School.Guardian.Get(studentid, schoolid)
            ' Title uses a try instead of selectValue, so a title that is not in the list is
            ' simply left unselected.
            Try
                drpTitle.SelectedValue = guard.Title
            Catch
            End Try
            selectValue(drpCountry, guard.CountryID)
            txtName.Text = guard.GuardName
            txtEmail.Text = guard.Email
            txtPost.Text = guard.Address
            txtHomePhone.Text = guard.HomePhone
            txtWorkPhone.Text = guard.WorkPhone
            txtOccupation.Text = guard.Occupation
            selectValue(radType, guard.GuardType)
            selectValue(radGender, guard.Gender)
            selectValue(drpMaritalStatus, guard.MaritalStatus)
            selectValue(drpHighEdu, guard.HighestEducationID)
            selectValue(drpReligion, guard.Religion)
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Selects the value only if the list holds it, because assigning a SelectedValue that is not
    ''' present throws. Convert.ToString turns Nothing into an empty string, so a missing value
    ''' leaves the current selection as it is.
    ''' </summary>
    Private Sub selectValue(ByVal list As ListControl, ByVal value As Object)
        Dim itemValue As String = Convert.ToString(value)
        If list.Items.FindByValue(itemValue) IsNot Nothing Then list.SelectedValue = itemValue
    End Sub

    Protected Sub btnSubmit_Click(sender As Object, e As EventArgs)
        ' A form that fails the checks is not saved and no message is shown; the page simply stays
        ' as it is.
        If isValid() = True Then
            Dim objStr As New StringFunctions
            Dim objGuard As New VelveRia.Classes.Data.School.Guardian
            objGuard.StudentID = Me.hdnStudentID.Value
            objGuard.GuardName = objStr.Title(txtName.Text)
            objGuard.GuardType = radType.SelectedValue
            objGuard.MaritalStatus = drpMaritalStatus.SelectedValue
            objGuard.CountryID = drpCountry.SelectedValue
            objGuard.Title = drpTitle.SelectedValue
            objGuard.Email = objStr.Lower(txtEmail.Text)
            objGuard.Address = objStr.Upper(txtPost.Text)
            objGuard.Gender = radGender.SelectedValue
            ' Phones are assigned only when typed, so an empty box leaves the property at the
            ' object's own value.
            If txtHomePhone.Text.Length > 0 Then objGuard.HomePhone = Me.txtHomePhone.Text
            objGuard.Occupation = objStr.Title(txtOccupation.Text)
            If txtWorkPhone.Text.Length > 0 Then objGuard.WorkPhone = Me.txtWorkPhone.Text
            objGuard.SchoolID = (New GetUser().SchoolID)
            objGuard.Religion = drpReligion.SelectedValue
            objGuard.HighestEducationID = drpHighEdu.SelectedValue
            Try
                objGuard.Insert()
                If chkUse.Checked Then
                    saveEmergency(objGuard)
                    Response.Redirect("Emergency.aspx?StudentID=" & hdnStudentID.Value)
                Else
                    Response.Redirect("Emergency.aspx?StudentID=" & hdnStudentID.Value)
                End If
            Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException
                objGuard.Update()
                If chkUse.Checked Then
                    saveEmergency(objGuard)
                    Response.Redirect("Emergency.aspx?StudentID=" & hdnStudentID.Value & "&ed=1")
                Else
                    Response.Redirect("Emergency.aspx?StudentID=" & hdnStudentID.Value & "&ed=1")
                End If
            End Try
        End If
    End Sub

    Private Function isValid() As Boolean
        ' Name and occupation are required, plus at least one phone: a work phone of 555-0100 with
        ' an empty home phone passes, while two empty phones fail.
        If txtName.Text.Length <= 0 Then
            Return False
        End If
        If txtWorkPhone.Text.Length <= 0 AndAlso txtHomePhone.Text.Length <= 0 Then
            Return False
        End If
        If txtOccupation.Text.Length <= 0 Then
            Return False
        End If
        Return True
    End Function

    Private Sub clear()
        ' Only the text boxes and the guard ID are reset; the lists keep their selection.
        hdnGuardID.Value = ""
        txtName.Text = ""
        txtEmail.Text = ""
        txtPost.Text = ""
        txtHomePhone.Text = ""
        txtWorkPhone.Text = ""
        txtOccupation.Text = ""
    End Sub

    Private Sub saveEmergency(ByVal objGuardian As VelveRia.Classes.Data.School.Guardian)
        Dim objEmergency As New VelveRia.Classes.Data.School.EmergencyContact
        objEmergency.StudentID = objGuardian.StudentID
        objEmergency.Title = objGuardian.Title
        objEmergency.ContactName = objGuardian.GuardName
        objEmergency.CountryID = objGuardian.CountryID
        objEmergency.Email = objGuardian.Email
        ' The emergency phone copies the home phone only; the work phone is not carried over.
        objEmergency.Phone = objGuardian.HomePhone
        objEmergency.SchoolID = objGuardian.SchoolID
        ' As in the submit handler, a failed insert is retried as an update of the student's
        ' existing contact.
        Try
            objEmergency.Insert()
        Catch
            objEmergency.Update()
        End Try
    End Sub

    Protected Sub btnPrev_Click(sender As Object, e As EventArgs)
        Response.Redirect("Add.aspx?StudentID=" & hdnStudentID.Value)
    End Sub


End Class

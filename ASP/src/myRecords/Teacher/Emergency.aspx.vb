' Edits the emergency contact of one staff member, identified by the TeacherID query string.
' Page_Load fills the title and country lists, then loads any existing contact. The hidden fields
' hdnStudentID and hdnContactID carry the staff ID, and whether a record was loaded, across the
' postback. btnSubmit_Click uses hdnContactID to choose between update and insert, then moves on
' to the photo page.
Imports VelveRia.Classes
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class myRecords_Teacher_Emergency
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            ' The lists must be filled before fillValues runs, because setting SelectedValue needs
            ' the matching item to exist.
            fillCombo()
            Dim staffID As String = Request.QueryString("TeacherID")
            If Not String.IsNullOrEmpty(staffID) Then
                hdnStudentID.Value = staffID
                fillValues(staffID)
                setNav()
            Else
                ' With no TeacherID there is no staff member to link to, so the navigation links
                ' are hidden.
                pnlNav.Visible = False
            End If
        End If
    End Sub

    Private Sub setNav()
        hplGuadian.NavigateUrl = "Add.aspx?TeacherID=" & hdnStudentID.Value
        hplPhoto.NavigateUrl = "StdPic.aspx?TeacherID=" & hdnStudentID.Value

    End Sub

    Private Sub fillValues(ByVal staffID As String)
        Try
            ' If Get throws, hdnContactID stays empty and a later submit inserts. If a stored
            ' title or country is missing from its list, the fields after it stay unset while
            ' hdnContactID is already filled.
            Dim p As Data.School.StaffEmergency = Data.School.StaffEmergency.Get(staffID, New Utilities.GetUser().SchoolID)
            hdnContactID.Value = p.StaffID
            drpTitle.SelectedValue = p.Title
            drpCountry.SelectedValue = p.CountryID
            txtContactName.Text = p.ContactName
            txtEmail.Text = p.Email
            txtNotes.Text = p.Notes
            txtPhone.Text = p.Phone
            txtNotes.Focus()
        Catch
        End Try
    End Sub


    Private Sub fillCombo()
        Dim strCountry As String = "Select CountryID, Country from velveRia.Country"
        Dim strTitles As String = "Select Title from velveRia.Titles"
        Dim u As New Utilities.Utils
        u.PopulateCombos(drpCountry, strCountry)
        u.PopulateCombos(drpTitle, strTitles)
        ' Defaults the country to the current user's school's country; fillValues overrides it
        ' when a contact exists.
        drpCountry.SelectedValue = New Utilities.Services.DataUtil().countryID(New Utilities.GetUser().SchoolID)

    End Sub
    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' STEP 1. Create the emergency contact object
        ' --------------------------------
        Dim staff As Data.School.StaffEmergency = New Data.School.StaffEmergency()
        Dim str As Utilities.StringFunctions = New Utilities.StringFunctions()

        ' STEP 2. Populate the emergency contact object
        ' --------------------------------
        staff.StaffID = hdnStudentID.Value
        staff.Title = drpTitle.SelectedValue
        staff.ContactName = str.Title(txtContactName.Text)
        staff.CountryID = drpCountry.SelectedValue
        staff.Email = str.Lower(txtEmail.Text)
        staff.Phone = txtPhone.Text
        staff.Notes = txtNotes.Text
        staff.SchoolID = New Utilities.GetUser().SchoolID


        ' STEP 3. Update object in Database
        ' --------------------------------
        Try
            ' hdnContactID is filled only when fillValues loaded an existing record.
            If hdnContactID.Value.Length > 0 Then
                staff.Update()
            Else
                staff.Insert()
            End If
        Catch
            ' Returning here keeps the user on the form with the values they entered.
            Utilities.Alert.Show("The emergency contact could not be saved. Please try again.")
            Return
        End Try
        ' The redirect runs only when the save succeeded.
        Response.Redirect("StdPic.aspx?TeacherID=" & hdnStudentID.Value)


    End Sub

    Protected Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("Add.aspx?TeacherID=" & hdnStudentID.Value)
    End Sub
End Class

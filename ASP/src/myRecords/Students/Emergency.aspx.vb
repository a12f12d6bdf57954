' Edits one student's emergency contact as a step in a multi-page student form, with the student
' ID passed in the query string and kept in a hidden field across postbacks. On first load the
' country and title lists are filled and the school's own country is preselected. Any stored
' contact for the student and school then overwrites those form values. Submitting title-cases the
' name, lowercases the email, stores the contact and moves on to the health status page, while the
' previous button returns to the guardian page.
Imports velveRiaClass = VelveRia.Classes.Data.School

Public Class myRecords_Students_Emergency
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Controls are declared here by hand, and ASP.NET assigns each markup control to the protected
    ''' field with the same ID, so renaming a control in the markup means renaming its field too.
    ''' </summary>
    Protected hdnStudentID As System.Web.UI.WebControls.HiddenField
    Protected hdnContactID As System.Web.UI.WebControls.HiddenField
    Protected hplGuadian As System.Web.UI.WebControls.HyperLink
    Protected hplEmergency As System.Web.UI.WebControls.HyperLink
    Protected hplHealthStatus As System.Web.UI.WebControls.HyperLink
    Protected hplPhoto As System.Web.UI.WebControls.HyperLink
    Protected pnlNav As System.Web.UI.WebControls.Panel
    Protected drpTitle As System.Web.UI.WebControls.DropDownList
    Protected txtContactName As System.Web.UI.WebControls.TextBox
    Protected txtPhone As System.Web.UI.WebControls.TextBox
    Protected txtEmail As System.Web.UI.WebControls.TextBox
    Protected drpCountry As System.Web.UI.WebControls.DropDownList
    Protected txtNotes As System.Web.UI.WebControls.TextBox
    Protected btnPrev As System.Web.UI.WebControls.Button
    Protected btnSubmit As System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            fillCombo()
            Dim studentid As String
            studentid = Request.QueryString("StudentID")
            If Not studentid Is Nothing Or String.Equals(studentid, "") Then
                ' The submit and previous buttons read the student ID from this hidden field, not
                ' from the query string.
                Me.hdnStudentID.Value = studentid
                fillValues(studentid)
                setNav()
            Else
                pnlNav.Visible = False
            End If
        End If
    End Sub

    Private Sub setNav()
        Dim nav As String
        ' Every link to another step carries the student ID; in the ed branch each link also gets
        ' ed=1, so the flag is passed on to the linked pages.
        nav = Request.QueryString("ed")
        If Not nav Is Nothing Or String.Equals(nav, "") Then
            hplGuadian.NavigateUrl = "Add.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
            hplEmergency.NavigateUrl = "Guardian.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
            Me.hplPhoto.NavigateUrl = "StdPic.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
            hplHealthStatus.NavigateUrl = "HealthStatus.aspx?StudentID=" & hdnStudentID.Value & "&ed=1"
        Else
            hplGuadian.NavigateUrl = "Add.aspx?StudentID=" & hdnStudentID.Value
            hplEmergency.NavigateUrl = "Guardian.aspx?StudentID=" & hdnStudentID.Value
            Me.hplPhoto.NavigateUrl = "StdPic.aspx?StudentID=" & hdnStudentID.Value
            hplHealthStatus.NavigateUrl = "HealthStatus.aspx?StudentID=" & hdnStudentID.Value
        End If

    End Sub

    Private Sub fillValues(ByVal studentid As String)
        Dim user As New VelveRia.Classes.Utilities.GetUser()
        Dim schoolid As String = user.SchoolID
        Dim contact As velveRiaClass.EmergencyContact
        Try
            contact = velveRiaClass.EmergencyContact.Get(studentid, schoolid)
            ' Title has its own try, so a stored title that is missing from the list does not stop
            ' the remaining fields from loading.
            Try
                Me.drpTitle.SelectedValue = contact.Title
            Catch
            End Try

            ' Unlike the title, a country that cannot be selected throws to the outer catch, which
            ' then leaves the text boxes below unfilled.
            Me.drpCountry.SelectedValue = contact.CountryID
            Me.txtContactName.Text = contact.ContactName
            Me.txtEmail.Text = contact.Email
            Me.txtNotes.Text = contact.Notes
            Me.txtPhone.Text = contact.Phone
            Me.txtNotes.Focus()
        Catch
        End Try
    End Sub
    Private Sub fillCombo()
        Dim sqlCountry As String = "Select CountryID, Country from velveRia.Country"
        Dim sqlTitle As String = "Select Title from velveRia.Titles"
        Dim uti As New VelveRia.Classes.Utilities.Utils
        uti.PopulateCombos(Me.drpCountry, sqlCountry)
        uti.PopulateCombos(Me.drpTitle, sqlTitle)

        Dim user As New VelveRia.Classes.Utilities.GetUser()
        Dim schoolid As String = user.SchoolID
        Dim util As New VelveRia.Classes.Utilities.Services.DataUtil()
        Dim CountryId As String = util.countryID(schoolid)
        ' The school's country is only a default; fillValues runs after this and replaces it with
        ' the contact's stored country.
        Me.drpCountry.SelectedValue = CountryId
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim user As New VelveRia.Classes.Utilities.GetUser()
        Dim schoolid As String = user.SchoolID
        Dim contact As New velveRiaClass.EmergencyContact
        Dim util As New VelveRia.Classes.Utilities.StringFunctions

        contact.StudentID = hdnStudentID.Value
        contact.Title = drpTitle.SelectedValue
        contact.ContactName = util.Title(txtContactName.Text)
        contact.CountryID = Me.drpCountry.SelectedValue
        contact.Email = util.Lower(txtEmail.Text)
        contact.Phone = txtPhone.Text
        contact.Notes = txtNotes.Text
        contact.SchoolID = schoolid
        ' An insert that throws for any reason is followed by an update with the same values, so
        ' one button serves both new and existing contacts.
        Try
            contact.Insert()
        Catch
            contact.Update()
        End Try
        Response.Redirect("HealthStatus.aspx?StudentID=" & hdnStudentID.Value)
    End Sub

    Protected Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("Guardian.aspx?StudentID=" & hdnStudentID.Value)
    End Sub

    ''' <summary>
    ''' Gives typed access to the request's profile and application objects by casting them from the
    ''' current HTTP context.
    ''' </summary>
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
End Class

Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services

Partial Class myAdministrator_School_SchInfo
    Inherits VelveRia.Classes.Utilities.BasePage
    ''' <summary>
    ''' Runs before fillThem so that the country and theme lists already hold items when fillThem
    ''' sets their SelectedValue.
    ''' </summary>
    Private Sub fillCombo()
        Dim sqlCy As String = "Select CountryID, Country from velveRia.Country"
        Dim sqlTh As String = "Select ThemeID, Theme from velveRia.Themes"
        Dim util As New Utilities.Utils
        util.PopulateCombos(Me.dopTheme, sqlTh)
        util.PopulateCombos(Me.drpCountry, sqlCy)
    End Sub

    ''' <summary>
    ''' Any exception while loading, such as a school that has no saved record yet, leaves the
    ''' fields empty and shows the placeholder logo with "Set Logo".
    ''' </summary>
    Private Sub fillThem()
        Try
            Dim schID As String = (New GetUser).SchoolID
            Dim sch As VelveRia.Classes.Data.School.School = VelveRia.Classes.Data.School.School.Get(schID)
            'School Details Section
            Me.txtSch.Text = sch.Name
            Me.txtAddress.Text = sch.Address
            Me.txtPhone.Text = sch.PhoneNo
            Me.drpCountry.SelectedValue = sch.CountryID
            Me.txtEmail.Text = sch.Email
            Me.txtPlace.Text = sch.Place
            Me.txtPresident.Text = sch.Head
            Me.txtInitials.Text = sch.Initials
            Me.dopTheme.SelectedValue = sch.ThemeID
            ' Keeps the theme loaded with the page so btnSave_Click can tell whether the user
            ' picked a different one.
            Me.hdnTheme.Value = sch.ThemeID
            'End of  School details section
            'Logo Section
            If sch.Logo Is Nothing Then
                'No logo to be shown
                Me.imgLogo.ImageUrl = "../../images/nologo.jpg"
                Me.btnEdit.Text = "Set Logo"
            Else
                Dim sLogo As New LogoUtil
                Me.imgLogo.ImageUrl = "~/myAdministrator/School/ShowLogo.aspx"
                Me.btnEdit.Text = "Change Logo"
            End If
            'End of logo Section

        Catch
            Me.txtSch.Focus()
            Me.imgLogo.ImageUrl = "../../images/nologo.jpg"
            Me.btnEdit.Text = "Set Logo"
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request so that a postback does not overwrite the user's edits
        ' before the Save handler reads them.
        If Not Page.IsPostBack Then
            fillCombo()
            fillThem()

        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim setTheme As Boolean = False
        Dim schID As String = (New GetUser).SchoolID
        Dim sch As VelveRia.Classes.Data.School.School = VelveRia.Classes.Data.School.School.Get(schID)
        Dim ss As New StringFunctions
        sch.SchoolID = schID
        sch.Name = ss.Title(Me.txtSch.Text)
        sch.Address = ss.Upper(Me.txtAddress.Text)
        sch.Email = ss.Lower(Me.txtEmail.Text)
        sch.PhoneNo = Me.txtPhone.Text
        sch.Head = ss.Title(Me.txtPresident.Text)
        sch.Place = ss.Title(Me.txtPlace.Text)
        sch.CountryID = Me.drpCountry.SelectedValue
        sch.Initials = ss.Upper(Me.txtInitials.Text)
        sch.ThemeID = Me.dopTheme.SelectedValue

        ' setTheme is True only when the selected theme differs from the one loaded, and only then
        ' does the save redirect away.
        If Me.dopTheme.SelectedValue = Me.hdnTheme.Value Then
            setTheme = False
        Else
            setTheme = True
        End If

        ' Update is tried first, and any exception it throws falls back to Insert, so the first
        ' save for a school creates its record.
        Try
            sch.Update()
            Alert.Show("Record Updated Successfully!")

        Catch
            sch.Insert()
            Alert.Show("Record Saved Successfully!")
        End Try
        If setTheme Then
            Response.Redirect("../Default.aspx")
        End If
    End Sub

    Protected Sub btnCanLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sLogo As New LogoUtil

        Me.btnLoad.Visible = False
        Me.logoUpload.Visible = False
        Me.btnCanLogo.Visible = False
        Me.imgLogo.ImageUrl = "~/myAdministrator/School/ShowLogo.aspx"
    End Sub

    Protected Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.logoUpload.Visible = True
        Me.btnLoad.Visible = True
        Me.btnCanLogo.Visible = True
        Me.logoUpload.Focus()
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("../Default.aspx")
    End Sub


    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sLogo As New LogoUtil
        ' With no file chosen nothing changes and the upload controls stay open.
        If Me.logoUpload.HasFile Then
            ' On success the upload controls are hidden and the image reloads from ShowLogo.aspx
            ' to show the new logo.
            If sLogo.LoadSchoolLogo(Me.logoUpload) Then
                Me.btnLoad.Visible = False
                Me.logoUpload.Visible = False
                Me.btnCanLogo.Visible = False
                Me.imgLogo.ImageUrl = "~/myAdministrator/School/ShowLogo.aspx"
            Else
                'file could not be saved and user informed
                Me.lblMsg.Text = "Logo Could not be Saved"
            End If
        End If
    End Sub
End Class

' Admin page for listing, creating, editing and deleting school profiles. On first load the grid
' is filled, and a ProID in the query string switches the form into edit mode for that profile.
' Save tries Insert first and falls back to Update if Insert throws. After a save or delete, the
' grid is rebound and the form is reset to new-profile mode.
Imports VelveRia.Classes

Partial Class iAdmin_Portals_Default
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            Dim strProfile As String = ""
            Try
                ' With no ProID, QueryString returns Nothing and ToString throws; the catch leaves
                ' strProfile empty, so the page opens in create mode.
                strProfile = Request.QueryString("ProID").ToString
            Catch ex As NullReferenceException
            End Try
            If strProfile <> "" Then
                profileDetail(strProfile)
                btnSave.Text = "Update"
                ' The ID box is locked while editing, so the key of the profile being updated
                ' cannot change.
                txtProfile.Enabled = False
            End If
            FillData()
        End If
    End Sub


    Private Sub profileDetail(ByVal profile As String)
        Dim objProfile As VelveRia.Classes.Data.School.Profiles = VelveRia.Classes.Data.School.Profiles.Get(profile)
        txtProfile.Text = objProfile.ProfileID
        txtDesiredName.Text = objProfile.DesiredName
        txtLinkPath.Text = objProfile.LinkPath
        ' Convert.ToString gives "True" or "False", which must match a radList item value, because
        ' Save parses the value back with Convert.ToBoolean.
        Dim seenList As String = Convert.ToString(objProfile.SeenByAdmin)
        radList.SelectedValue = seenList
    End Sub

    Protected Sub grdProfiles_OnRowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The grid's first data key holds the profile ID of the row being deleted.
        Dim profileID As String = grdProfiles.DataKeys(e.RowIndex).Values(0).ToString
        Dim objProfile As VelveRia.Classes.Data.School.Profiles = VelveRia.Classes.Data.School.Profiles.Get(profileID)
        ' If Delete throws, the user is told and the grid is still rebound.
        Try
            objProfile.Delete()
        Catch
            Utilities.Alert.Show("The profile could not be deleted.")
        End Try
        FillData()
    End Sub


    Private Sub FillData()
        Dim lstPro As VelveRia.Classes.Data.School.Profiles() = VelveRia.Classes.Data.School.Profiles.Search
        grdProfiles.DataSource = lstPro
        grdProfiles.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim objStringFunc As New Utilities.StringFunctions
        Dim objProfile As New VelveRia.Classes.Data.School.Profiles()
        objProfile.ProfileID = txtProfile.Text
        objProfile.DesiredName = objStringFunc.Title(txtDesiredName.Text)
        objProfile.LinkPath = txtLinkPath.Text
        objProfile.SeenByAdmin = Convert.ToBoolean(radList.SelectedValue)
        ' If Insert throws, Update runs with the same values; both paths rebind the grid and clear
        ' the form.
        Try
            objProfile.Insert()
            FillData()
            resetFields()
        Catch
            objProfile.Update()
            FillData()
            resetFields()
        End Try
    End Sub

    ''' <summary>
    ''' Undoes the edit-mode setup from Page_Load: it re-enables the ID box and changes the button
    ''' back to "Save".
    ''' </summary>
    Private Sub resetFields()
        txtProfile.Text = ""
        txtProfile.Enabled = True
        txtDesiredName.Text = ""
        txtLinkPath.Text = ""
        radList.SelectedIndex = -1
        btnSave.Text = "Save"
        txtProfile.Focus()
    End Sub

End Class

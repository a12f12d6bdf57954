' Loads a user's details on first request and saves permission changes on postback. The user ID
' from the query string is kept in a hidden field between the two requests. Library permission
' checkboxes come from a library user record, and the suspend box comes from the school user's
' lockout flag.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data

Partial Class myLibrary_Users_Permission
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Loading only on the first request keeps the user's checkbox edits from being overwritten
        ' on postback.
        If Not IsPostBack Then
            getUser()
        End If

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schUser As VelveRia.Classes.Data.School.Users, _
            libUser As Library.LibUsers
        schUser = VelveRia.Classes.Data.School.Users.Get(hdnUserID.Value)
        libUser = New Library.LibUsers
        libUser.UserID = hdnUserID.Value
        libUser.AdminAuth = chkAdmin.Checked
        libUser.CatalogAuth = chkCata.Checked
        libUser.CircAuth = chkCirc.Checked
        libUser.CircMbrAuth = chkMbr.Checked
        libUser.ReportsAuth = chkReport.Checked
        schUser.IsLockedOut = chkSuspend.Checked
        Try
            ' Insert is tried first; if it throws, the catch updates the existing library record
            ' instead.
            libUser.Insert()
            schUser.Update()
        Catch
            libUser.Update()
            schUser.Update()
        End Try
        Alert.Show("Permissions Updated!")
        ' The one-second delay lets the alert show before the page moves to ViewUser.aspx.
        Response.AddHeader("REFRESH", "1;URL=ViewUser.aspx")
    End Sub

    Private Sub getUser()
        hdnUserID.Value = Request.QueryString("UserID")

        Dim schUser As VelveRia.Classes.Data.School.Users
        schUser = VelveRia.Classes.Data.School.Users.Get(hdnUserID.Value)
        lblUserName.Text = schUser.UserName
        chkSuspend.Checked = Convert.ToBoolean(schUser.IsLockedOut)

        ' If the library record lookup throws, the permission boxes keep their default state.
        Try
            Dim libUser As Library.LibUsers
            libUser = Library.LibUsers.Get(hdnUserID.Value)
            chkAdmin.Checked = Convert.ToBoolean(libUser.AdminAuth)
            chkCata.Checked = Convert.ToBoolean(libUser.CatalogAuth)
            chkCirc.Checked = Convert.ToBoolean(libUser.CircAuth)
            chkMbr.Checked = Convert.ToBoolean(libUser.CircMbrAuth)
            chkReport.Checked = Convert.ToBoolean(libUser.ReportsAuth)
        Catch
        End Try

    End Sub
End Class

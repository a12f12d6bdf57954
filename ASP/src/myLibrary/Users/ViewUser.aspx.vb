' Lists the users whose ProfileID is Librarian in grdLibrarians and deletes them on request. The
' grid is bound only on a non-postback request, since view state restores its rows on postback,
' and it is rebound after each delete. grdLibrarians_Delete takes UserID from the grid's data keys
' and deletes the library record first. If that throws, it shows an alert and stops before the
' Users record is deleted.
Partial Class myLibrary_Users_ViewUser
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            loadLibrarians()
        End If
    End Sub

    Protected Sub grdLibrarians_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim userID As String = grdLibrarians.DataKeys(e.RowIndex).Values(0).ToString

        Dim user As VelveRia.Classes.Data.School.Users = New VelveRia.Classes.Data.School.Users
        user.UserID = userID

        Try
            VelveRia.Classes.Data.Library.LibUsers.Delete(userID)
        Catch
            VelveRia.Classes.Utilities.Alert.Show("The librarian could not be deleted.")
            Exit Sub
        End Try

        user.Delete()
        loadLibrarians()
    End Sub

    Private Sub loadLibrarians()
        Dim user As VelveRia.Classes.Data.School.Users = New VelveRia.Classes.Data.School.Users

        user.ProfileID = "Librarian"

        Dim users() As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Search(user)

        grdLibrarians.DataSource = users
        grdLibrarians.DataBind()
    End Sub
End Class

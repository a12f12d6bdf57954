' Edits a librarian's name and comment. On a non-postback request, getUser copies the UserID query
' value into hdnUserID and fills both text boxes from Users.Get. The hidden field carries that ID
' across the postback, so btnSave_Click can reload the record, set the name through sf.Title and
' the comment, and call Update. It then sends a REFRESH header that returns to ViewUser.aspx after
' one second, and any exception shows a failure alert instead.
Partial Class myLibrary_Users_eUser
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            getUser()
        End If
    End Sub

    Private Sub getUser()
        hdnUserID.Value = Request.QueryString("UserID")

        Dim user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(hdnUserID.Value)

        txtName.Text = user.UserName
        txtComment.Text = user.Comment
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(hdnUserID.Value)

            Dim sf As VelveRia.Classes.Utilities.StringFunctions = New VelveRia.Classes.Utilities.StringFunctions

            user.UserName = sf.Title(txtName.Text)
            user.Comment = txtComment.Text
            user.Update()

            VelveRia.Classes.Utilities.Alert.Show("Librarian Info Updated!")
            Response.AddHeader("REFRESH", "1;URL=ViewUser.aspx")
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show("Librarian Info could not be updated!")
        End Try
    End Sub
End Class

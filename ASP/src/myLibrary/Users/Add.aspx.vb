' Creates a user account with the Librarian role for the signed-in user's school, then links it to
' the library picked in the drop-down, which is filled once, on the first request, from
' iLibrary.Libraries.
Imports System.Web.Security
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Utilities

Partial Public Class myLibrary_Users_Add
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Me.Page.IsPostBack Then
            Call New Utils().PopulateCombos(Me.drpLibrary, "Select LibraryID, Library from iLibrary.Libraries")
        End If
    End Sub

    ''' <summary>
    ''' Creates the account as a Librarian of the chosen library.
    ''' </summary>
    Protected Sub btnCreate_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim status As MembershipCreateStatus
        Try
            Call New SysUsers().CreateUser(UserName.Text, FullName.Text, (New GetUser).SchoolID, Password.Text, _
                                           Email.Text, Question.Text, Answer.Text, True, Nothing, "Librarian", status)
            If status = MembershipCreateStatus.Success Then
                ' CreateUser takes no library, so the new record is read back by user name and
                ' updated; on any other status no library is set and the status name is shown.
                Dim user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(UserName.Text)
                user.LibraryID = drpLibrary.SelectedValue
                user.Update()
                SuccessText.Text = "User Account Successfully Created."
            Else
                ErrorMessage.Text = status.ToString()
            End If
        Catch ex As Exception
            ErrorMessage.Text = ex.Message
        End Try
    End Sub
End Class

' Handles an administrator's form for adding a user account. On the first request the profile
' drop-down is filled with the profiles flagged for administrators. Clicking Create passes the
' typed values, the current user's SchoolID and the chosen profile to SysUsers.CreateUser. The
' result is reported in one of two ways: a returned status goes to an Alert, and a thrown
' membership exception is turned into text in the ErrorMessage literal. A successful creation
' empties the form for the next entry.
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Utilities

Partial Public Class [myAdministrator_Users_Add]
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' These fields are matched to server controls in the markup by ID, so renaming one needs the
    ''' same change in the page markup.
    ''' </summary>
    Protected UserNameLabel As Label
    Protected UserName As TextBox
    Protected UserNameRequired As RequiredFieldValidator
    Protected FullNameLable As Label
    Protected FullName As TextBox
    Protected FullNameRequired As RequiredFieldValidator
    Protected PasswordLabel As Label
    Protected Password As TextBox
    Protected PasswordRequired As RequiredFieldValidator
    Protected ConfirmPasswordLabel As Label
    Protected ConfirmPassword As TextBox
    Protected ConfirmPasswordRequired As RequiredFieldValidator
    Protected EmailLabel As Label
    Protected Email As TextBox
    Protected EmailRequired As RequiredFieldValidator
    Protected ProfileLabel As Label
    Protected drpProfile As DropDownList
    Protected ProfileRequired As RequiredFieldValidator
    Protected QuestionLabel As Label
    Protected Question As TextBox
    Protected QuestionRequired As RequiredFieldValidator
    Protected AnswerLabel As Label
    Protected Answer As TextBox
    Protected AnswerRequired As RequiredFieldValidator
    Protected PasswordCompare As CompareValidator
    Protected ErrorMessage As Literal
    Protected btnCreate As Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The list is filled only on the first request. Refilling it on a postback would rebuild
        ' the items before btnCreate_Click reads SelectedValue, and the administrator's choice
        ' would be lost.
        If Not Me.Page.IsPostBack Then fillCombo()
    End Sub

    Private Sub fillCombo()
        Dim myObject As New Utils
        Dim Sql As String
        ' The alias names the display column ProfileName. Only rows whose seenByAdmin equals the
        ' string 'true' are offered.
        Sql = "Select ProfileID, DesiredName ProfileName from velveRia.Profiles where seenByAdmin = 'true'"
        myObject.PopulateCombos(Me.drpProfile, Sql)
    End Sub

    Protected Sub btnCreate_Click(ByVal sender As Object, _
          ByVal e As EventArgs)
        Dim objUsers As New SysUsers
        ' The school is not taken from the form. The new account inherits the SchoolID read
        ' through GetUser for the user making the request.
        Dim ActualSchoolID As String = (New GetUser).SchoolID
        Dim status As New MembershipCreateStatus
        Try
            objUsers.CreateUser(UserName.Text, FullName.Text, ActualSchoolID, Password.Text, _
                                     Email.Text, Question.Text, Answer.Text, True, Nothing, Me.drpProfile.SelectedValue, status)
            ' A status other than Success is shown as the raw enumeration name, for example
            ' DuplicateUserName. The friendly wording from GetErrorMessage is used only when an
            ' exception is thrown.
            If status = MembershipCreateStatus.Success Then
                Alert.Show("User Account Successfully Created.")
                clear()
            Else
                Alert.Show(status.ToString())
            End If

        Catch ex As MembershipCreateUserException
            ' The exception's StatusCode is mapped to readable text and written into the page
            ' rather than shown as an alert.
            ErrorMessage.Text = GetErrorMessage(ex.StatusCode)

        Catch generatedExceptionName As HttpException
            ' Only these two exception types are caught here. Any other error propagates out of
            ' the handler.
            ErrorMessage.Text = generatedExceptionName.Message
        End Try
    End Sub

    Private Sub clear()
        Me.UserName.Text = ""
        Me.FullName.Text = ""
        Me.Password.Text = ""
        Me.Email.Text = ""
        Me.Question.Text = ""
        Me.Answer.Text = ""
        ' Setting -1 removes the selection, so the next account needs a profile chosen again.
        Me.drpProfile.SelectedIndex = -1
    End Sub

    'GetErrorMessage retrieves user feedback when users are unable to create 
    ' an account with Membership class’ CreateUser method based on the 
    ' MembershipCreateStatus enumeration code 
    Public Function GetErrorMessage(ByVal status As MembershipCreateStatus) As String
        ' Each recognised failure code gets its own message. Any other value, Success included,
        ' falls to the generic text under Case Else.
        Select Case status
            Case MembershipCreateStatus.InvalidUserName
                Return "The user name provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.InvalidPassword
                Return "The password provided is invalid. Please enter a valid password value."

            Case MembershipCreateStatus.InvalidQuestion
                Return "The password retrieval question provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.InvalidAnswer
                Return "The password retrieval answer provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.InvalidEmail
                Return "The e-mail address provided is invalid. Please check the value and try again."

            Case MembershipCreateStatus.DuplicateUserName
                Return "Username already exists. Please enter a different user name."

            Case MembershipCreateStatus.DuplicateEmail
                Return "A username for that e-mail address already exists. Please enter a different e-mail address."

            Case MembershipCreateStatus.UserRejected
                Return "The user creation request has been canceled. Please verify your entry and try again. If the problem persists, please contact your system administrator."

            Case MembershipCreateStatus.ProviderError
                Return "The authentication provider returned an error. Please verify your entry and try again. If the problem persists, please contact your system administrator."

            Case Else
                Return "An unknown error occurred. Please verify your entry and try again. If the problem persists, please contact your system administrator."
        End Select
    End Function

End Class

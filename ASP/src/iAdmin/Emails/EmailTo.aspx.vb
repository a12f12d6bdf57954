' Lets an administrator view and edit the recipient email record for each account type chosen in
' dopAccountType. Changing the selection loads that type's SysEmailTo record into the three text
' boxes, and Save writes the boxes back with the selected value as RecID. Nothing is loaded on
' first display, so the boxes stay empty until the selection handler runs.
Imports System.Configuration.ConfigurationManager
Imports System.Web.UI.WebControls

Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Imports VelveRia.Classes.Extended
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Academic
Imports VelveRia.Classes.Security

Public Class iAdmin_Emails_EmailTo
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected dopAccountType As DropDownList
    Protected txtEmail As TextBox
    Protected txtInstEmail As TextBox
    Protected txtDescribe As TextBox
    Protected btnSave As Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Any exception that escapes loadEmail is swallowed, so a failed load leaves the page usable.
    ''' </summary>
    Protected Sub dopAccountType_SelectedIndexChanged(sender As Object, e As EventArgs)

        Dim accountType As String = dopAccountType.SelectedValue
        Try
            loadEmail(accountType)
        Catch
            'nothing to load
        End Try
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim to_ As New SysEmailTo
        with to_
            .RecID = dopAccountType.SelectedValue
            .Email = txtEmail.Text.ToLower.Trim
            .InstEmail = txtInstEmail.Text.ToLower.Trim
            .Description = txtDescribe.Text
            .DefAccount = True
        End With

        ' Update is tried first, and Insert runs only when Update throws, so the first save for an
        ' account type creates its record.
        Try
            to_.Update
        Catch
            to_.Insert
        End Try
    End Sub

    Private Sub loadEmail(ByVal accountType As String)
        Try
            Dim email As SysEmailTo = SysEmailTo.Get(accountType)
            with email
                txtEmail.Text = .Email
                txtInstEmail.Text = .InstEmail
                txtDescribe.Text = .Description
            End with
        Catch
            txtEmail.Text = ""
            txtInstEmail.Text = ""
            txtDescribe.Text = ""
            txtEmail.Focus
        End Try
    End Sub

End Class

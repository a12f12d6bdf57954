' Shows and saves the outgoing SMTP settings. On the first request the form is filled from the
' stored SysEmailFrom record, and Save rebuilds a record from the form and writes it with Update,
' falling back to Insert. The password box is never filled on load, so a blank password on save
' means keep the stored one, and a typed password is encrypted through SysUsers.encryptText before
' it is stored.
Imports System.Configuration.ConfigurationManager
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Imports VelveRia.Classes.Extended
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Academic
Imports VelveRia.Classes.Security

''' <summary>
''' Edits the single outgoing mail account, stored under the record id velveRia.
''' </summary>
Public Class iAdmin_Emails_From
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected txtEmail As TextBox
    Protected txtDisplayName As TextBox
    Protected txtHostSmtp As TextBox
    Protected txtPassword As TextBox
    Protected radEnSSL As RadioButtonList
    Protected txtPort As TextBox
    Protected btnSave As Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Loading only on the first request keeps postbacks from overwriting what the user typed
        ' before btnSave_Click reads it.
        If (Not IsPostBack) Then
            loadEmail()
        End If
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim from_ As New SysEmailFrom
        with from_
            .RecID = "velveRia"
            .Email = txtEmail.Text.ToLower.Trim
            .DefAcc = True
            Dim password As String = txtPassword.Text.Trim
            ' A typed password is trimmed and encrypted; a blank box reuses the stored, already
            ' encrypted value so it is not encrypted twice; if no record can be read, the empty
            ' string is encrypted instead.
            If password.Length > 0 Then
                .Password = New SysUsers().encryptText(password)
            Else
                Try
                    .Password = SysEmailFrom.Get("velveRia").Password
                Catch
                    .Password = New SysUsers().encryptText(password)
                End Try
            End If
            .Host = txtHostSmtp.Text.Trim
            ' Convert.ToBoolean accepts "true" or "false" in any case and throws on any other
            ' value, including no selection, so the radio item values must be those words.
            .EnSSL = Convert.ToBoolean(radEnSSL.SelectedValue)
            .DisplayName = txtDisplayName.Text
            .Port  = txtPort.Text
        end with

        ' Insert runs only if Update throws; if Insert also throws, the exception escapes and the
        ' alert is not shown.
        Try
            from_.Update
        Catch
            from_.Insert
        End Try

        Alert.Show("Email Saved!")
    End Sub

    Private Sub loadEmail()
        Try
            Dim email As SysEmailFrom = SysEmailFrom.Get("velveRia")
            with email
                txtEmail.Text = .Email

                txtHostSmtp.Text = .Host
                txtDisplayName.Text = .DisplayName
                txtPort.Text = .Port
                ' Boolean.ToString gives "True" or "False", and lowering it matches the item
                ' values "true" and "false". Any exception here is swallowed, and fields set
                ' before it stay filled.
                radEnSSL.SelectedValue = .EnSSL.ToString.ToLower
            end with

        Catch
            'nothing to load
        End Try

    End Sub
End Class

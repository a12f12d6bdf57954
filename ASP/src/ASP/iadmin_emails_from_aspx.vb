' Builds the page that edits the sender settings for outgoing email: address, display name, SMTP
' host, password, SSL choice and port. The page plugs into the Admin.master layout through two
' content templates. The constructor gathers the file dependency list once and shares it across
' instances. FrameworkInitialize then builds the control tree and registers those dependencies.
' The Build methods store each control in the matching base-class field, so the inherited
' btnSave_Click handler can read the entered values when Save posts back.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_emails_from_aspx
        Inherits Global.iAdmin_Emails_From

        ''' <summary>
        ''' Shared by every instance of the page, so the dependency list below is built only by the
        ''' first construction in the application domain.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Wrapped dependency list made from the four paths in the constructor; FrameworkInitialize
        ''' passes it back to the base page on every request.
        ''' </summary>
        Private Shared fileDependencies As Object

        ''' <summary>
        ''' Sets the app-relative path before anything else, then fills the shared dependency list
        ''' if no earlier instance has done so.
        ''' </summary>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Emails/From.aspx"
            If Not initialized Then
                ' In Visual Basic, an upper bound of 3 gives four slots, indexes 0 through 3, one
                ' for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Emails/From.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.vb"
                dependencies(3) = "~/iAdmin/Emails/From.aspx.vb"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' Runs on every construction, not only the first, so each request's server object gets
            ' this script timeout.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The head placeholder receives only a line break; the page adds nothing else to the
        ''' master's head area.
        ''' </summary>
        Private Sub BuildHeadContent(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Assigns the new box to the inherited txtEmail field before configuring it, so code in
        ''' the base class works on this same instance; the other Build methods follow the same
        ''' pattern.
        ''' </summary>
        Private Function BuildTxtEmail() As TextBox
            Dim box As New TextBox()
            txtEmail = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtEmail"
            box.Width = New Unit(250.0R, UnitType.Pixel)
            Return box
        End Function

        Private Function BuildTxtDisplayName() As TextBox
            Dim box As New TextBox()
            txtDisplayName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtDisplayName"
            box.Width = New Unit(250.0R, UnitType.Pixel)
            Return box
        End Function

        Private Function BuildTxtHostSmtp() As TextBox
            Dim box As New TextBox()
            txtHostSmtp = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtHostSmtp"
            box.Width = New Unit(250.0R, UnitType.Pixel)
            Return box
        End Function

        ''' <summary>
        ''' Password mode keeps the typed value out of the rendered markup, so after a postback the
        ''' box shows empty unless the base class sets it some other way. This box gets no fixed
        ''' width, unlike the three boxes above.
        ''' </summary>
        Private Function BuildTxtPassword() As TextBox
            Dim box As New TextBox()
            txtPassword = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPassword"
            box.TextMode = TextBoxMode.Password
            Return box
        End Function

        ''' <summary>
        ''' Selected by default, so "Yes" (value "true") is the checked SSL option when nothing else
        ''' changes it.
        ''' </summary>
        Private Function BuildYesItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "true"
            item.Selected = True
            Return item
        End Function

        Private Function BuildNoItem() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        ''' <summary>
        ''' Items are added Yes then No, which fixes their display order in the horizontal list.
        ''' </summary>
        Private Sub BuildEnSslItems(items As ListItemCollection)
            Dim yesItem As ListItem = BuildYesItem()
            items.Add(yesItem)
            Dim noItem As ListItem = BuildNoItem()
            items.Add(noItem)
        End Sub

        ''' <summary>
        ''' Stores the list in radEnSSL, lays its options out side by side, then fills it with the
        ''' Yes/No pair.
        ''' </summary>
        Private Function BuildRadEnSSL() As RadioButtonList
            Dim list As New RadioButtonList()
            radEnSSL = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "radEnSSL"
            list.RepeatDirection = RepeatDirection.Horizontal
            BuildEnSslItems(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' The port box is narrower, 52 pixels against 250 for the other text boxes.
        ''' </summary>
        Private Function BuildTxtPort() As TextBox
            Dim box As New TextBox()
            txtPort = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPort"
            box.Width = New Unit(52.0R, UnitType.Pixel)
            Return box
        End Function

        ''' <summary>
        ''' Binds Click to the inherited btnSave_Click. Without this handler, Save would post back
        ''' without saving anything.
        ''' </summary>
        Private Function BuildBtnSave() As Button
            Dim saveButton As New Button()
            btnSave = saveButton
            saveButton.TemplateControl = Me
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "btnSave"
            saveButton.Text = "Save"
            saveButton.CssClass = "button"
            AddHandler saveButton.Click, AddressOf btnSave_Click
            Return saveButton
        End Function

        ''' <summary>
        ''' Adds literal table markup and controls alternately. The call order is the render order,
        ''' so each input lands in the table cell opened by the literal just before it.
        ''' </summary>
        Private Sub BuildMainContent(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <th colspan=""3"">" &
                vbCrLf & "                Setup iCampus Send Email Credentials" &
                vbCrLf & "            </th>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Email to Send From:</td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim emailBox As TextBox = BuildTxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Display Name:</td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim displayNameBox As TextBox = BuildTxtDisplayName()
            parser.AddParsedSubObject(displayNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Host/Smtp:</td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim hostBox As TextBox = BuildTxtHostSmtp()
            parser.AddParsedSubObject(hostBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Password:</td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim passwordBox As TextBox = BuildTxtPassword()
            parser.AddParsedSubObject(passwordBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Enalbe SSL:</td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim sslList As RadioButtonList = BuildRadEnSSL()
            parser.AddParsedSubObject(sslList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Port:</td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim portBox As TextBox = BuildTxtPort()
            parser.AddParsedSubObject(portBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td colspan=""2"" align=""right"">" &
                vbCrLf & "                "))
            Dim saveButton As Button = BuildBtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain client-side HTML that moves the browser to ../Default.aspx. It never
            ' posts back, so no server handler runs and nothing is saved.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" &
                vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "    </table>" &
                vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and title before registering templates. The master page must be
        ''' chosen before the page's controls are created from it.
        ''' </summary>
        Private Sub BuildControlTree(ctrl As iadmin_emails_from_aspx)
            ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            ctrl.Title = "Administrator: Email Sent from"
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match placeholder IDs in
            ' Admin.master, or the master cannot place the templates. Each builder calls the given
            ' method when its template is instantiated.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(AddressOf BuildHeadContent))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(AddressOf BuildMainContent))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters here: the base class sets up first, then the control tree is built, and
        ''' only then are the shared dependencies attached to this request.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Turns on request validation, so suspicious form or query values raise an error when
            ' the page reads them.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed integer instead of computing one from the control tree.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -957090450
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page, which runs the full page lifecycle
        ''' including FrameworkInitialize.
        ''' </summary>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

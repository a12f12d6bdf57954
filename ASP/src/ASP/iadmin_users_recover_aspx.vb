' Builds the control tree of the password-recovery page at ~/iAdmin/Users/Recover.aspx on top of
' the iAdmin_Users_Recover page class. The constructor records the page path, and the first
' instance also builds the list of file dependencies that all instances share. FrameworkInitialize
' then sets the master page and registers two content templates, which ASP.NET instantiates into
' the master's placeholders later. The main template lays out a table with a user ID text box, a
' required-field validator and a Find button in the FindStudent validation group, plus two
' literals (lblMsg and uPass) for output set elsewhere. Each builder returns its control and also
' stores it in the matching page field, so btnFind_Click sees the same instances that are
' rendered.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_users_recover_aspx
        Inherits iAdmin_Users_Recover
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page. It is set once the first constructor has filled
        ''' the resource and dependency fields, so later constructors skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; this page builds all of its
        ''' literals from inline strings.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four paths from the constructor. It is attached to each
        ''' instance in FrameworkInitialize so ASP.NET can track changes to the markup, master page
        ''' and code-behind files.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Users/Recover.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' In VB, dependencies(3) sets the upper bound, so the array has four slots, one
                ' for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Users/Recover.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Users/Recover.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 seconds is about 347 days, and
            ' requests to this page effectively never time out.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Fills the headContent placeholder with one line break. The template builder calls
            ' this when the master page instantiates that content.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserID() As TextBox
            Dim box As New TextBox()
            ' The field is assigned before any property is set, so the page field and the control
            ' in the tree are one object.
            txtUserID = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtUserID"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUserIDRequired() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            UserIDRequired = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "UserIDRequired"
            ' This refers to the ID string set on the text box. Renaming either one without the
            ' other makes the validator fail to find its target at run time.
            validator.ControlToValidate = "txtUserID"
            validator.ErrorMessage = "User ID is required."
            validator.ToolTip = "User ID is required."
            ' The group must equal the Find button's group, so that clicking Find checks this
            ' field and no validators outside FindStudent.
            validator.ValidationGroup = "FindStudent"
            Dim parser As IParserAccessor = validator
            ' The "*" becomes the validator's inner text and is shown at the validator's position
            ' when the box is empty. ErrorMessage is the text a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim findButton As New Button()
            btnFind = findButton
            findButton.TemplateControl = Me
            findButton.ApplyStyleSheetSkin(Me)
            findButton.ID = "btnFind"
            findButton.Text = "Find"
            ' With a validation group set, a Find postback validates only FindStudent validators
            ' before btnFind_Click runs.
            findButton.CausesValidation = True
            findButton.ValidationGroup = "FindStudent"
            findButton.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
            findButton.BackColor = System.Drawing.Color.LightGray
            findButton.BorderWidth = New Unit(1.0, UnitType.Pixel)
            ' The builder runs on every request, so the handler is wired again each time the page
            ' is built.
            AddHandler findButton.Click, AddressOf btnFind_Click
            Return findButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblMsg() As Literal
            Dim msgLiteral As New Literal()
            lblMsg = msgLiteral
            msgLiteral.TemplateControl = Me
            msgLiteral.ID = "lblMsg"
            ' With view state off, the message is not carried into the next postback. It shows
            ' only on the request where code sets it.
            msgLiteral.EnableViewState = False
            Return msgLiteral
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluPass() As Literal
            Dim passLiteral As New Literal()
            uPass = passLiteral
            passLiteral.TemplateControl = Me
            passLiteral.ID = "uPass"
            ' Like lblMsg, the literal's text lasts for a single response because view state is
            ' off.
            passLiteral.EnableViewState = False
            Return passLiteral
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Static markup and controls are added in document order, and the literals carry the
            ' table tags, so moving a control call breaks the layout.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td >" & vbCrLf & "                User:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim userBox As TextBox = __BuildControltxtUserID()
            parser.AddParsedSubObject(userBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim requiredValidator As RequiredFieldValidator = __BuildControlUserIDRequired()
            parser.AddParsedSubObject(requiredValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' colspan 4 spans the four cells of the first row: label, text box, validator and
            ' button.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""center"" colspan=""4"" style=""color: chocolate"">" & vbCrLf & "                "))
            Dim msgLiteral As Literal = __BuildControllblMsg()
            parser.AddParsedSubObject(msgLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""4"" align=""center"">" & vbCrLf & "                "))
            Dim passLiteral As Literal = __BuildControluPass()
            parser.AddParsedSubObject(passLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_users_recover_aspx)
            ' MasterPageFile can be set only before the page's PreInit stage ends, which is why it
            ' is set here during FrameworkInitialize.
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "velveRia: Recover Password"
            Me.InitializeCulture()
            ' Each name must match a ContentPlaceHolder ID in Admin.master for the content to
            ' appear.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer is set before the tree is built, because resource-based
            ' literals read their text through it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' This turns on request validation, so form, query string and cookie values are
            ' checked for markup-like input when the page reads them.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' ASP.NET uses this per-type value when checking view state posted back to the page.
            Return 1731857090
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes directly to the base Page implementation, which runs the full page life
            ' cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the balance import page's control tree on each request and places it inside the Finance
' master page. Two template methods fill the master's headContent and mainContent placeholders.
' Each builder method creates one control, stores it in the inherited field of the same name so
' event handlers can reach it, and returns it so its parent adds it in render order. The Download
' link and the Upload image button are wired to click handlers defined outside this class. The
' first instance fills the shared dependency list, and every FrameworkInitialize builds the tree,
' attaches that list and turns on request validation.
Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfinance_students_impbalance_aspx
        Inherits Global.myFinance_Students_impBalance
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set only after the shared dependency list is filled, so later instances of the page skip
        ''' the setup in the constructor and reuse the same list.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Always left as Nothing; it is passed to SetStringResourcePointer in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the dependency list built once in the constructor and attached to every
        ''' request in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' The page resolves its app-relative paths against this value, so it must match the
            ' page's real location.
            Me.AppRelativeVirtualPath = "~/myFinance/Students/impBalance.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB arrays take an upper bound, so dependencies(3) holds four entries, indices 0
                ' to 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Students/impBalance.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Students/impBalance.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 is roughly 347 days and in practice gives
            ' the import request no time limit.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Creates the hidden term field for the head content, with no other settings, so its value
        ''' comes only from what the form posts or what the code-behind sets.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhdnTermID() As System.Web.UI.WebControls.HiddenField
            Dim __ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            Me.hdnTermID = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnTermID"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Literal whitespace is added as its own child so the rendered markup keeps the
            ' spacing of the page source around the hidden field.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim __ctrl1 As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnTermID()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The error label leaves view state off, so any message set on one request is gone on the
        ''' next postback unless it is set again.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.lblError = __ctrl
            ' The style-sheet skin is applied before the ID and other properties, so values set
            ' afterwards win over the skin.
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblError"
            __ctrl.EnableViewState = False
            Return __ctrl
        End Function

        ''' <summary>
        ''' The error panel starts hidden, so the message list it wraps renders nothing until the
        ''' panel is made visible elsewhere.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim __ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.pnlError = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlError"
            __ctrl.Visible = False
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' Opens the message list markup; the label goes between this literal and the closing
            ' one, so the order of these three calls sets the HTML nesting.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <dl id=""system-message"">" & vbCrLf & "            <dt class=""error"">Error</dt>" & vbCrLf & "                <dd class=""error message fade"">" & vbCrLf & vbTab & "                <ul>" & vbCrLf & "                        "))
            Dim __ctrl1 As System.Web.UI.WebControls.Label = Me.__BuildControllblError()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "                </ul>" & vbCrLf & "                </dd>" & vbCrLf & "        </dl>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        ''' <summary>
        ''' The Download link has no validation group, so clicking it does not run the upload
        ''' group's validators and works with no file chosen.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlltbnDownload() As System.Web.UI.WebControls.LinkButton
            Dim __ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            Me.ltbnDownload = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ltbnDownload"
            __ctrl.Text = "Download"
            AddHandler __ctrl.Click, AddressOf Me.ltbnDownload_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlfpUpload() As System.Web.UI.WebControls.FileUpload
            Dim __ctrl As System.Web.UI.WebControls.FileUpload = New System.Web.UI.WebControls.FileUpload()
            Me.fpUpload = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "fpUpload"
            Return __ctrl
        End Function

        ''' <summary>
        ''' Resolves fpUpload by ID within the same content container. The "*" child becomes the
        ''' validator's display text, while ErrorMessage is the longer text used by a summary.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlreqFile() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.reqFile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "reqFile"
            __ctrl.ControlToValidate = "fpUpload"
            __ctrl.SetFocusOnError = True
            __ctrl.ErrorMessage = "Required File"
            __ctrl.ToolTip = "Please select a file"
            __ctrl.ValidationGroup = "upload"
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Needed with the required validator because a regular expression validator passes on
        ''' empty input. Examples: "Balances.XLSX" passes, "data.xlsm" fails, and ".xls" fails
        ''' because ".+" needs at least one character before the dot.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlreFileType() As System.Web.UI.WebControls.RegularExpressionValidator
            Dim __ctrl As System.Web.UI.WebControls.RegularExpressionValidator = New System.Web.UI.WebControls.RegularExpressionValidator()
            Me.reFileType = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "reFileType"
            __ctrl.ControlToValidate = "fpUpload"
            __ctrl.ValidationGroup = "upload"
            __ctrl.ErrorMessage = "Only excel file is allowed!"
            __ctrl.ToolTip = "Only excel file is allowed!"
            __ctrl.ValidationExpression = "^.+\.([xX][lL][sS]|[xX][lL][sS][xX])$"
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return __ctrl
        End Function

        ''' <summary>
        ''' Shares the "upload" group, so clicking it runs both file validators first, and the Click
        ''' handler is reached after that check.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnUpload() As System.Web.UI.WebControls.ImageButton
            Dim __ctrl As System.Web.UI.WebControls.ImageButton = New System.Web.UI.WebControls.ImageButton()
            Me.btnUpload = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnUpload"
            __ctrl.ImageUrl = "~/images/import.png"
            __ctrl.ValidationGroup = "upload"
            AddHandler __ctrl.Click, AddressOf Me.btnUpload_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim __ctrl1 As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError()
            __parser.AddParsedSubObject(__ctrl1)
            ' Adds a block of markup taken from the page's string resource, picked out by the
            ' offset and length arguments.
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(136531, 441, True))
            Dim __ctrl2 As System.Web.UI.WebControls.LinkButton = Me.__BuildControlltbnDownload()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>File:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim __ctrl3 As System.Web.UI.WebControls.FileUpload = Me.__BuildControlfpUpload()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim __ctrl4 As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlreqFile()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim __ctrl5 As System.Web.UI.WebControls.RegularExpressionValidator = Me.__BuildControlreFileType()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(136972, 259, True))
            Dim __ctrl6 As System.Web.UI.WebControls.ImageButton = Me.__BuildControlbtnUpload()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<br />" & vbCrLf & "                    Import Balances" & vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs inside FrameworkInitialize, before PreInit, so code-behind can still change
        ''' MasterPageFile in PreInit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_impbalance_aspx)
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Each template is keyed by the ID of a ContentPlaceHolder in the master, and the
            ' master instantiates it when it builds that placeholder.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' These literals are children of the page itself; with a master page, only the content
            ' templates decide what renders.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before the tree build, because CreateResourceBasedLiteralControl reads
            ' through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Request validation then checks form, query string and cookie values as they are
            ' read, so markup-like input makes the request fail instead of reaching the handlers.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed per-type value the page framework uses to identify this page type in view
            ' state, so it must stay stable between requests.
            Return -427402974
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

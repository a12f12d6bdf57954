' Builds the control tree for the page at ~/myFinance/Students/ValidatePermit.aspx and places it
' in the mainContent slot of Finance.master. The constructor builds the shared dependency list
' once, for all instances. FrameworkInitialize then sets the string resource, builds the tree
' through __BuildControlTree and attaches the dependencies, in that order. The tree holds a permit
' number box with a required check and a Details button whose click goes to btnFind_Click on the
' base class. It also holds two panels that start hidden: one for errors and one for the student's
' name, permit type and expiry. Each builder stores its control in the matching base-class field
' before returning it, and the base class reaches the controls through those fields.
Option Strict On
Option Explicit On

Namespace ASP
    ''' <summary>
    ''' Derives from myFinance_Students_ValidatePermit, which supplies the control fields and
    ''' btnFind_Click. IRequiresSessionState gives this page's requests read and write access to
    ''' session state.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfinance_students_validatepermit_aspx
        Inherits Global.myFinance_Students_ValidatePermit
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page, so only the first instance builds the dependency
        ''' list below and each later request reuses it.
        ''' </summary>
        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        ''' <summary>
        ''' Holds the wrapped form of the four paths gathered in the constructor.
        ''' FrameworkInitialize hands it to AddWrappedFileDependencies on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myFinance/Students/ValidatePermit.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB array bounds are inclusive, so dependencies(3) has slots 0 to 3. A fifth file
                ' needs the bound raised to 4.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Students/ValidatePermit.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Students/ValidatePermit.aspx.vb"
                ' A change to the page, its code file, the master page or the master's code file
                ' makes the page rebuild on the next request.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout counts seconds, so 30000000 is roughly 347 days and requests here are
            ' in effect never stopped for running long. The value is set by every instance, not
            ' only the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim __ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            Me.hdnID = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnID"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.lblError = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblError"
            ' View state is off, so a message placed here lasts for one response only and must be
            ' set again on each request that should show it.
            __ctrl.EnableViewState = False
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim __ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.pnlError = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlError"
            ' The error block starts hidden, and lblError inside it renders only after code makes
            ' pnlError visible.
            __ctrl.Visible = False
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim __ctrl1 As System.Web.UI.WebControls.Label = Me.__BuildControllblError()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.lbTable = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lbTable"
            __ctrl.Text = "Validate Student's Permit"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.lblinform = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblinform"
            __ctrl.Text = ""
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPermitNo() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtPermitNo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPermitNo"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.RequiredFieldValidator2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate names a control ID, so it must stay equal to txtPermitNo's ID in
            ' the same naming container.
            __ctrl.ControlToValidate = "txtPermitNo"
            __ctrl.ErrorMessage = "Required"
            ' This validator shares group Validator with btnFind, so pressing Details runs this
            ' check. With client script on, an empty box stops the postback. On the server, Click
            ' still fires, with Page.IsValid set to False.
            __ctrl.ValidationGroup = "Validator"
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The star is what shows beside the box when the check fails; ErrorMessage only
            ' appears in a validation summary.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim __ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            Me.btnFind = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnFind"
            __ctrl.Text = "Details"
            __ctrl.ValidationGroup = "Validator"
            __ctrl.CssClass = "button"
            ' The click runs btnFind_Click on the base class. Without this line the button posts
            ' back and no handler runs.
            AddHandler __ctrl.Click, AddressOf Me.btnFind_Click
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtName"
            ' ReadOnly makes the server ignore posted text, so this box shows only what code or
            ' view state gives it. The permit type and expiry boxes below behave the same way.
            __ctrl.ReadOnly = True
            __ctrl.Width = New System.Web.UI.WebControls.Unit(238.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPermitType() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtPermitType = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPermitType"
            __ctrl.ReadOnly = True
            __ctrl.Width = New System.Web.UI.WebControls.Unit(238.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblBal() As System.Web.UI.WebControls.Label
            Dim __ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            Me.lblBal = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblBal"
            __ctrl.Text = "Permit Expiry"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPermitExpiry() As System.Web.UI.WebControls.TextBox
            Dim __ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtPermitExpiry = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPermitExpiry"
            __ctrl.ReadOnly = True
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
            Dim __ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
            Me.pnlDisplay = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "pnlDisplay"
            ' Starts hidden, so the three read-only rows render only after code makes pnlDisplay
            ' visible. The controls inside still exist and keep view state either way.
            __ctrl.Visible = False
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' These literals are bare table rows, so the panel's output lands inside the adminlist
            ' table opened in __BuildControlContent1.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim __ctrl1 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtName()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td> Permit Type</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim __ctrl2 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPermitType()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim __ctrl3 As System.Web.UI.WebControls.Label = Me.__BuildControllblBal()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim __ctrl4 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPermitExpiry()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>                " & vbCrLf & "                "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' The script path is relative to the page's URL and points two folders up from
            ' /myFinance/Students/.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim __ctrl1 As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnID()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim __ctrl2 As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim __ctrl3 As System.Web.UI.WebControls.Label = Me.__BuildControllbTable()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim __ctrl4 As System.Web.UI.WebControls.Label = Me.__BuildControllblinform()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "<td>Permit No</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim __ctrl5 As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPermitNo()
            __parser.AddParsedSubObject(__ctrl5)
            Dim __ctrl6 As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim __ctrl7 As System.Web.UI.WebControls.Button = Me.__BuildControlbtnFind()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>      " & vbCrLf & vbCrLf & "           " & vbCrLf & "                "))
            Dim __ctrl8 As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlDisplay()
            __parser.AddParsedSubObject(__ctrl8)
            ' Back is a plain HTML button that moves the browser to Default.aspx in the same
            ' folder, with no postback and no validation.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                      " & vbCrLf & "                 <tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tbody>            " & vbCrLf & "        </table>      " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_validatepermit_aspx)
            ' The browser's scroll position is restored after each postback, such as a Details
            ' click.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The name mainContent must match a ContentPlaceHolder ID in Finance.master, or
            ' loading the page throws.
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must run before __BuildControlTree so that any literal built from the string
            ' resource can read it.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so reading a form or query value that looks like markup
            ' throws HttpRequestValidationException.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type, which the framework uses to check that posted view
            ' state belongs to this page.
            Return -469152842
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the whole request to the Page pipeline, which calls FrameworkInitialize and
            ' then raises the page events.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for a page that looks up a student's current balance, placed inside the
' iCash master page. The constructor records the page's virtual path, and once per type it stores
' the four files the page depends on in shared fields. FrameworkInitialize then builds the tree,
' attaches those dependencies and turns on request validation. __BuildControlTree registers
' __BuildControlContent1 as the template for the master's mainContent placeholder. That template
' calls one builder per server control and interleaves them with literal HTML, so the order of the
' calls is the order in which they render.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mycashier_checkbalance_aspx
        Inherits myCashier_CheckBalance
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of this page type, so the dependency list is built once and
        ''' then reused by each request instead of being rebuilt.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance before anything else, because the framework resolves relative
            ' paths such as the master page file against this virtual path.
            MyBase.AppRelativeVirtualPath = "~/myCashier/CheckBalance.aspx"
            ' Only the first construction fills the shared fields; later instances skip this block
            ' and reuse what it stored.
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots, indexes 0 to 3, one for each path below:
                ' the page, its master page and the two .cs files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myCashier/CheckBalance.aspx"
                dependencies(1) = "~/myCashier/iCash.master"
                dependencies(2) = "~/myCashier/iCash.master.cs"
                dependencies(3) = "~/myCashier/CheckBalance.aspx.cs"
                ' Converted once into the form that AddWrappedFileDependencies takes, which
                ' FrameworkInitialize then passes in for each instance.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This sits outside the one-time block, so it runs on every construction and each
            ' request gets this timeout value.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' View state is off, so error text set during one request is not carried into the next
            ' postback; the label comes back empty unless code sets it again.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' Hidden by default; while Visible is False neither the surrounding markup nor
            ' lblError renders, so code must make the panel visible for an error to show.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The label is added between two literal chunks, so the order of these three calls
            ' fixes where the error text lands inside the dl/dd/ul markup.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Check Student's Current Balance"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' Must equal the ID given to the text box in __BuildControltxtStudentID, because the
            ' validator finds its target by this string at run time.
            ctrl.ControlToValidate = "txtStudentID"
            ctrl.ErrorMessage = "Required"
            ' Shares its group name with btnFind, so clicking that button checks this validator
            ' but not validators in other groups.
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The literal child becomes the validator's inline text, so an empty box shows an
            ' asterisk beside it while ErrorMessage carries the word Required.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Details"
            ctrl.ValidationGroup = "Validator"
            ctrl.CssClass = "button"
            ' The handler is attached each time the tree is built, which is how a click raised on
            ' postback reaches Me.btnFind_Click.
            AddHandler ctrl.Click, AddressOf Me.btnFind_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' Read-only text boxes do not take their value back from posted form data, so the name
            ' shown comes from server code and view state, not from the browser.
            ctrl.ReadOnly = True
            ' A fixed width of 238 pixels; none of the other text boxes built here set a width.
            ctrl.Width = New System.Web.UI.WebControls.Unit(238.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBal() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblBal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBal"
            ctrl.Text = "Current Balance"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBalance() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtBalance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBalance"
            ' Read-only like txtName, so a change made in the browser is not read back on
            ' postback.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ' Hidden by default, so the name and balance rows render only after code sets Visible
            ' to True.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The panel's content is bare tr/td markup with no table of its own, so it renders as
            ' extra rows inside the tbody opened by __BuildControlContent1. The literals and
            ' controls must stay in this order to keep the cells balanced.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim balanceLabel As System.Web.UI.WebControls.Label = __BuildControllblBal()
            parser.AddParsedSubObject(balanceLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim balanceBox As System.Web.UI.WebControls.TextBox = __BuildControltxtBalance()
            parser.AddParsedSubObject(balanceBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>                " & vbCrLf & "                "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Emitted first, ahead of every control and link in this template.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim hiddenField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIdBox As System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            Dim validator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(validator)
            ' A plain link with no server control: it opens Search.aspx with lookup=Y through the
            ' browser function popSecondaryLarge and causes no postback.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myCashier/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>      " & vbCrLf & vbCrLf & "           " & vbCrLf & "                "))
            ' Placed after the Student ID row and before the Back row, so its hidden rows slot
            ' into the middle of the same table.
            Dim displayPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            ' The Back button is plain HTML that changes location in the browser, so it triggers
            ' no validation and no postback.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                      " & vbCrLf & "                 <tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tbody>            " & vbCrLf & "        </table>      " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mycashier_checkbalance_aspx)
            ' Set during FrameworkInitialize, which runs before PreInit, the last stage at which
            ' the framework accepts a change of master page.
            __ctrl.MasterPageFile = "~/myCashier/iCash.master"
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The key mainContent must match a ContentPlaceHolder ID in iCash.master; the template
            ' is only stored here and runs when the master page is applied.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace is added at the top level, because with a master page the page's own
            ' children are limited to content templates and whitespace.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters here: base setup runs first, the tree is built before the file
            ' dependencies are attached, and input validation is switched on last.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of form, query string or cookie values
            ' throw HttpRequestValidationException when they hold markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant, so every instance of this page type returns the same value.
            Return 551178027
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds nothing of its own; the whole page life cycle runs in the base implementation.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the "Permit Setup" admin form as a content page: a percentage box, an expiry date picker
' and a Save button, rendered inside the iAdmin master page. The constructor records, once per
' process, the files whose changes make the page stale. FrameworkInitialize then builds the
' control tree: it sets the master page and registers a template for the "mainContent" region.
' Only when that template runs is the form built. Each builder method stores its control in a
' field of the base class, so the code-behind handlers can read txtPercentage, dpExpiry and hdnID.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myadministrator_setups_permit_aspx
        Inherits Global.myAdministrator_Setups_Permit
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances. The dependency list below is computed only by the first
        ''' constructor that finds this False.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize. The resource-based literal in
        ''' the content template reads from the pointer set there.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths. It is built once and handed to
        ''' AddWrappedFileDependencies on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode>
        Public Sub New()
            ' Set on every construction, before the shared setup, so each instance knows its own
            ' virtual path.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Permit.aspx"
            ' Guards the one-time setup. Later instances reuse the shared __fileDependencies
            ' instead of rebuilding it.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myAdministrator/Setups/Permit.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/Permit.aspx.cs"
                ' Covers the page, its master page and both code-behind files, so an edit to any
                ' of the four makes the page stale.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction rather than inside the one-time block, because the
            ' timeout belongs to the current request's server object.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Assigned before the control is returned, so the code-behind field refers to the same
            ' instance that ends up in the tree.
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' Applies any theme skin for this control type before ID and Text are set. The
            ' explicit values below therefore override the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Permit Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "By Default, the system do not print permit for fees < 100%"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "Percentage:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControltxtPercentage() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPercentage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPercentage"
            ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ' Refers to the text box by its ID string. That ID must match the one given in
            ' __BuildControltxtPercentage, or validation fails at run time.
            ctrl.ControlToValidate = "txtPercentage"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The "*" child becomes the validator's inline text. The shown "Required" message is
            ' only the ErrorMessage, not what appears beside the box.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRangeValidator1() As System.Web.UI.WebControls.RangeValidator
            Dim ctrl As New System.Web.UI.WebControls.RangeValidator()
            RangeValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ControlToValidate = "txtPercentage"
            ' With Type Double, the limits compare numerically and both ends count as valid. For
            ' example, "0" and "100" pass, while "100.5" and "-1" fail. Text that is not a number
            ' also fails. An empty box passes this validator, which is why RequiredFieldValidator3
            ' is attached to the same box.
            ctrl.MinimumValue = "0"
            ctrl.MaximumValue = "100"
            ctrl.Type = System.Web.UI.WebControls.ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            ctrl.ErrorMessage = "Required"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblBeginDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Expiry Date:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControldpExpiry() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            dpExpiry = ctrl
            CType(ctrl, System.Web.UI.Control).TemplateControl = Me
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.Control).ID = "dpExpiry"
            ' Custom .NET pattern: abbreviated day name, day number without leading zero, full
            ' month name, then the four-digit year in parentheses.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' Makes a date mandatory by pointing at the picker's ID. Unlike the percentage box,
            ' the picker has no range check.
            ctrl.ControlToValidate = "dpExpiry"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ' Shares the "Validator" group with all three validators. Clicking Save therefore runs
            ' exactly those checks, and btnSave_Click is raised only after they are evaluated.
            ctrl.ValidationGroup = "Validator"
            ' Wires the click to a handler in the base class, which is where the entered values
            ' are saved.
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Children are appended in document order, and the page renders them in that order.
            ' Literal markup and controls must therefore alternate exactly as listed, or the table
            ' HTML breaks apart.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim hiddenId As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = Me.__BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As System.Web.UI.WebControls.Label = Me.__BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim percentageBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPercentage()
            parser.AddParsedSubObject(percentageBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim percentageRequired As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(percentageRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Dim percentageRange As System.Web.UI.WebControls.RangeValidator = Me.__BuildControlRangeValidator1()
            parser.AddParsedSubObject(percentageRange)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>                " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim beginDateLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim expiryPicker As BasicFrame.WebControls.BasicDatePicker = Me.__BuildControldpExpiry()
            parser.AddParsedSubObject(expiryPicker)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim expiryRequired As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(expiryRequired)
            ' Adds a stretch of markup read from the page's string resource rather than written
            ' inline. It sits between the expiry validator and the Save button.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(116619, 306, True))
            Dim saveButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Renders a plain HTML Cancel button. It navigates to default.aspx on the client
            ' without posting back, so no validation runs.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>      " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_permit_aspx)
            ' The master page must be set during the tree build, before the content template is
            ' attached.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The "mainContent" name must match a placeholder in iAdmin.master. The form controls
            ' are not built here; __BuildControlContent1 runs when the master instantiates this
            ' template.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must run before __BuildControlTree. The resource-based literal inside the content
            ' template depends on this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Switches on request validation, so the form, query string and cookie values are
            ' checked for dangerous markup when the page code reads them.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed integer for this page type. The page framework uses it when checking
            ' posted view state, so it needs to stay stable between renderings of the page.
            Return 1807596075
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The IHttpHandler entry point. It hands the whole request lifecycle to the base page,
            ' which calls FrameworkInitialize and then raises the events wired above.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

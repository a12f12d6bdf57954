' Builds the permit setup page, a form in the master's main content area that takes a percentage
' and an expiry date. Each __BuildControl function creates one control, stores it in the matching
' page field so the code-behind can read it, applies the theme skin and sets its ID.
' __BuildControlContent1 calls these functions in render order between literal table markup. Both
' inputs' validators and the Save button share the "Validator" group, so clicking Save checks all
' three before the Click handler runs. Dependency tracking is set up once per type through shared
' fields, while the timeout is set on every construction.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_permit_aspx
        Inherits Global.myFinance_Setups_Permit

        ''' <summary>
        ''' Shared flag, so only the first constructed instance builds the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Wrapped dependency list, reused by every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/Permit.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/Permit.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Setups/Permit.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied per instance, unlike the shared dependency setup above.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            ' Unlike the other controls here, this one gets no theme skin. Its value round-trips
            ' through postback and is not displayed.
            Dim control As New System.Web.UI.WebControls.HiddenField()
            Me.hdnID = control
            control.TemplateControl = Me
            control.ID = "hdnID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            Me.lbTable = control
            control.TemplateControl = Me
            ' The skin is applied before ID and Text are set, so the values set below win over any
            ' matching skin properties.
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lbTable"
            control.Text = "Permit Setup"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            Me.lblinform = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblinform"
            control.Text = "By Default, the system do not print permit for fees < 100%"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            Me.lbTitle = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lbTitle"
            control.Text = "Percentage:"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPercentage() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            Me.txtPercentage = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtPercentage"
            ' Fixed width of 80 pixels. This box is the target of the two validators built next.
            control.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim control As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.RequiredFieldValidator3 = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "RequiredFieldValidator3"
            ' Refers to the text box by its ID string, so renaming txtPercentage means changing
            ' this value too.
            control.ControlToValidate = "txtPercentage"
            control.ErrorMessage = "Required"
            control.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = control
            ' The asterisk is the validator's inner content. It is shown beside the field instead
            ' of ErrorMessage when the check fails.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As System.Web.UI.WebControls.RangeValidator
            Dim control As New System.Web.UI.WebControls.RangeValidator()
            Me.RangeValidator1 = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "RangeValidator1"
            control.ControlToValidate = "txtPercentage"
            ' Bounds are compared as Double: 0, 55.5 and 100 pass, while 100.1, -1 and non-numeric
            ' text fail. Empty text passes a RangeValidator, which is why RequiredFieldValidator3
            ' also watches this box.
            control.MinimumValue = "0"
            control.MaximumValue = "100"
            control.Type = System.Web.UI.WebControls.ValidationDataType.Double
            control.ValidationGroup = "Validator"
            control.ErrorMessage = "Required"
            Dim parser As System.Web.UI.IParserAccessor = control
            ' Same inline asterisk as the required check, so either failure shows a single marker
            ' style next to the box.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            Me.lblBeginDate = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblBeginDate"
            control.Text = "Expiry Date:"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldpExpiry() As BasicFrame.WebControls.BasicDatePicker
            Dim control As New BasicFrame.WebControls.BasicDatePicker()
            Me.dpExpiry = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "dpExpiry"
            ' Pattern shows an abbreviated weekday, the day without a leading zero, the full month
            ' name and the four-digit year in parentheses.
            control.DateFormat = "ddd, d. MMMM (yyyy)"
            ' Renders both the text entry and the calendar image.
            control.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextAndImage
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim control As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.RequiredFieldValidator1 = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "RequiredFieldValidator1"
            ' Targets the date picker by its ID string, so both must change together.
            control.ControlToValidate = "dpExpiry"
            control.ErrorMessage = "Required"
            control.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            Me.btnSave = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnSave"
            control.Text = "Save"
            control.CssClass = "button"
            ' Clicking Save runs only the validators in the "Validator" group, which are the three
            ' above, both in the browser and on the server before Click fires.
            control.ValidationGroup = "Validator"
            ' The handler is wired at build time, so btnSave_Click runs on a postback caused by
            ' this button.
            AddHandler control.Click, AddressOf Me.btnSave_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            ' The order of AddParsedSubObject calls is the render order. Literal markup opens the
            ' table and each built control lands in its cell, so moving a call moves the control
            ' in the HTML.
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' The hidden field is added before the table opens, so it sits outside every cell.
            Dim hiddenField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenField)
            ' Opens the table and its header row, and leaves the title cell open for the table
            ' label.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            ' Closes the header and opens the first body row, whose left cell holds the percentage
            ' caption.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim percentageTextBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPercentage()
            parser.AddParsedSubObject(percentageTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            ' Both percentage validators render in the same cell, right after the text box.
            Dim percentageRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(percentageRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Dim percentageRange As System.Web.UI.WebControls.RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(percentageRange)
            ' Closes the percentage row and opens the expiry row.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>                " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim beginDateLabel As System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim expiryPicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldpExpiry()
            parser.AddParsedSubObject(expiryPicker)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim expiryRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(expiryRequired)
            ' Closes the body and opens the single footer cell that holds the Save and Cancel
            ' buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tbody>" & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                        <td colspan=""2"">" & vbCrLf & "                            "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML, not a server control. It moves the browser to default.aspx in
            ' the current folder without posting back, so no validation or server handler runs.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>      " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myfinance_setups_permit_aspx)
            ' The master page is set here, before the content template below is matched to a
            ' placeholder in it.
            page.MasterPageFile = "~/myFinance/Finance.master"
            page.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Only mainContent is supplied here, so any other placeholder in the master keeps its
            ' default content.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = page
            ' Whitespace that sits outside the content block in the page markup.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base setup runs first, then the control tree is built, so the controls exist before
            ' dependencies are attached.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Posted values such as txtPercentage's text are checked for markup-like input when
            ' the code-behind reads them.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed integer for this page type.
            Return 1807596075
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base page pipeline, which calls FrameworkInitialize and
            ' then runs the page lifecycle, including validation and the Save click.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree of the receipt-correction page and wires it to the Find and Save
' handlers it inherits. The constructor sets the page path and, on the first instance only, the
' shared string resource and the wrapped dependency list. FrameworkInitialize then points the page
' at that resource, builds the tree, registers the dependencies and asks for request input
' validation. The tree is registered as two content templates for the master page, and their
' builder methods run only when the master applies them, each calling one small builder per
' control. Each builder stores its control in the matching base-class field before returning it,
' and that is how btnFind_Click and btnSave_Click reach the controls.
Namespace ASP
    ''' <summary>
    ''' Builds the controls of CorrectFinErrors.aspx on top of
    ''' myAdministrator_Setups_CorrectFinErrors, which holds btnFind_Click and btnSave_Click. There
    ''' is a receipt search at the top and a hidden payment details panel below it.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_correctfinerrors_aspx
        Inherits myAdministrator_Setups_CorrectFinErrors
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These shared fields are filled by the first instance and reused by every later request.
        ''' __initialized records that this has happened.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer with offset 0 in FrameworkInitialize. The
        ''' resource-based literal in the details panel reads its markup through that pointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped once in the constructor and then passed unchanged to AddWrappedFileDependencies
        ''' by every instance, so the dependency list is not rebuilt per request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Each request gets a new page instance, so this constructor runs once per request. The
        ''' shared setup inside the If runs only while __initialized is still False.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/CorrectFinErrors.aspx"
            ' Only the first instance reads the string resource and wraps the dependency list.
            ' Later instances reuse both.
            If Not __initialized Then
                __stringResource = Nothing
                ' The array has four slots, 0 through 3, one per listed file. A change to any of
                ' these files makes the page out of date.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/CorrectFinErrors.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/CorrectFinErrors.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after wrapping has succeeded. If GetWrappedFileDependencies
                ' throws, __initialized stays False and the next instance runs the whole block
                ' again.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds: 30000000 s / 86400 is about 347 days, so a request
            ' through this page is in practice never cut off. It is set again on every instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Each builder works in the same order: create the control, store it in the base-class
        ''' field so the handlers there can reach it, set its properties, and return it to the
        ''' caller, which adds it to its parent. ScriptManager1 gets only an ID, so it runs with the
        ''' framework defaults.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
            Dim ctrl As New System.Web.UI.ScriptManager()
            ScriptManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' hdnID, hdnStdID, hdnTermID and hdnPmtType are built with no initial value, and nothing
        ''' in this page class gives them one. A HiddenField posts its value back with the form, so
        ''' a value set in one response can be read on the next postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStdID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnStdID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStdID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnPmtType() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnPmtType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPmtType"
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body for headContent. AddParsedSubObject appends children in call order, so the
        ''' order here is the render order: whitespace, ScriptManager1, then the four hidden fields
        ''' separated by line breaks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim scriptManager As System.Web.UI.ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim idField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim stdIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnStdID()
            parser.AddParsedSubObject(stdIDField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim termIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termIDField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim pmtTypeField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnPmtType()
            parser.AddParsedSubObject(pmtTypeField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' EnableViewState is off, so Text given to lblError in one request is not carried into the
        ''' next postback. A message shows only on the response in which code sets it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblError = ctrl
            ' ApplyStyleSheetSkin runs before the properties below are assigned, so any value set
            ' in this builder wins over the same property in a stylesheet-theme skin. The same
            ' order holds in every builder that calls it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' While Visible is False, neither the panel nor lblError renders any markup. Visible is
        ''' kept in view state, so once code shows the panel it stays shown on later postbacks until
        ''' code hides it again, although the label's text is not kept.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' lblError sits inside this ul, so whatever text it is given renders within the error
            ' message list.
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
            ctrl.Text = "Correct Payment Error"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        ''' <summary>
        ''' The receipt number is typed here. The box itself has no length or format limit, and its
        ''' only check is the required validator built next.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtReceiptNO() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtReceiptNO = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtReceiptNO"
            Return ctrl
        End Function

        ''' <summary>
        ''' ControlToValidate holds an ID, not the control, and is resolved at run time within the
        ''' validator's naming container, here the mainContent template. Renaming txtReceiptNO
        ''' without updating this string makes the page throw when the validator checks its
        ''' properties.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "txtReceiptNO"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Finder"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The "*" is the text shown beside the field. ErrorMessage is used only where a
            ' validation summary lists errors.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' On the server, the Finder group is validated before btnFind_Click runs, but the handler
        ''' is still called when validation fails, so it has to read IsValid. Where client script
        ''' runs, client validation stops the postback while the receipt box is empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ctrl.ValidationGroup = "Finder"
            ctrl.CssClass = "button"
            ctrl.Width = New System.Web.UI.WebControls.Unit(47.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' The handler is attached to this instance when it is built, so btnFind_Click is
            ' called for this button's Click on each request without needing a Handles clause.
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Payment Details"
            Return ctrl
        End Function

        ''' <summary>
        ''' The only payment field the user can edit. Two validators guard it because a
        ''' RangeValidator treats empty text as valid: RequiredFieldValidator3 catches the empty
        ''' case and RangeValidator1 catches the rest.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtAmount() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPmtAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtAmount"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' With Type Double, the bounds "0" and "100000000" and the entered text are compared as
        ''' numbers, and both ends are inclusive. For example, 250.75 and 100000000 pass, while -5
        ''' and 100000000.01 fail. Text such as 12abc also fails, because it cannot be converted to
        ''' a number.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As System.Web.UI.WebControls.RangeValidator
            Dim ctrl As New System.Web.UI.WebControls.RangeValidator()
            RangeValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "0"
            ctrl.Type = System.Web.UI.WebControls.ValidationDataType.Double
            ' The payment validators and btnSave all use group "Validator". Save ignores the
            ' receipt box, and Find ignores these fields.
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPaymentAs() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPaymentAs = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPaymentAs"
            ' The box is read-only and starts as "PMT OF FEES". Its required validator fails only
            ' if code empties the text.
            ctrl.Text = "PMT OF FEES"
            ctrl.Width = New System.Web.UI.WebControls.Unit(272.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' Of the payment fields, only txtPmtAmount can be changed by the user. Payment For,
            ' Paid By, date and cashier are read-only, and the type list is disabled.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "txtPaymentAs"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' Cash is selected by default, so the list always has a non-empty selection for
            ' RequiredFieldValidator4.
            item.Selected = True
            item.Text = "Cash"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' Neither list item sets Value, so each item's Value falls back to its Text, and
            ' SelectedValue reads "Cash" or "Cheque".
            item.Text = "Cheque"
            Return item
        End Function

        ''' <summary>
        ''' Items are added in call order, so Cash has index 0 and Cheque index 1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim cashItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(cashItem)
            Dim chequeItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(chequeItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpPaymentType() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            drpPaymentType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpPaymentType"
            ' The payment type is shown here but cannot be picked by the user.
            ctrl.Enabled = False
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' No InitialValue is set, so this validator fails only when the selected value is empty.
        ''' Both items have non-empty values, so it passes whichever item is selected.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ctrl.ControlToValidate = "drpPaymentType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts empty, so RequiredFieldValidator5 fails on Save until code puts a payer name
        ''' here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpayee() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtpayee = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtpayee"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' When ReadOnly is set on the server, a TextBox ignores its posted value. On postback,
            ' Text is whatever code set earlier, restored from view state, even if the field was
            ' altered in the browser. txtPmtDate and txtCashier behave the same way.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ctrl.ControlToValidate = "txtpayee"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Payment Date:"
            Return ctrl
        End Function

        ''' <summary>
        ''' No validator is attached to the date or the cashier box, so Save passes with either one
        ''' empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtDate() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPmtDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtDate"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(150.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Cashier:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCashier() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtCashier = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCashier"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Save checks only the Validator group: the amount's required and range checks, plus the
        ''' required checks on Payment For, Payment Type and Paid By. As with Find, btnSave_Click is
        ''' still called on the server when these fail, so it must read IsValid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' While pnlDisplay is hidden, the details form and Save render nothing. Its validators
        ''' also report valid, because a validator whose Visible resolves to False skips evaluation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The details table is plain markup split around the server controls below. Its rows
            ' open in one literal and close in a later one.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "  <table class=""adminlist"">" & vbCrLf & "  <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim detailsLabel As System.Web.UI.WebControls.Label = __BuildControlLabel1()
            parser.AddParsedSubObject(detailsLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & "        </thead>" & vbCrLf & "  <tbody>" & vbCrLf & "<tr>" & vbCrLf & "                <td> Amount:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim amountBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPmtAmount()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim amountRange As System.Web.UI.WebControls.RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim amountRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            ' Closes the Amount row after both validators, so their asterisks render in the same
            ' cell as the amount box.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                       </td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                 " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Payment For:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentAsBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(paymentAsBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" "))
            Dim paymentAsRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(paymentAsRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>    " & vbCrLf & "                  <tr>" & vbCrLf & "                 <td>Payment Type:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentTypeList As System.Web.UI.WebControls.DropDownList = __BuildControldrpPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                      "))
            Dim paymentTypeRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(paymentTypeRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Paid By:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim payeeBox As System.Web.UI.WebControls.TextBox = __BuildControltxtpayee()
            parser.AddParsedSubObject(payeeBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" "))
            Dim payeeRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(payeeRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>  " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim beginDateLabel As System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                                                      " & vbCrLf & vbTab & "            "))
            Dim pmtDateBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPmtDate()
            parser.AddParsedSubObject(pmtDateBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "  " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim cashierLabel As System.Web.UI.WebControls.Label = __BuildControlLabel2()
            parser.AddParsedSubObject(cashierLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>                        " & vbCrLf & vbTab & "            "))
            Dim cashierBox As System.Web.UI.WebControls.TextBox = __BuildControltxtCashier()
            parser.AddParsedSubObject(cashierBox)
            ' This literal's markup is taken from the page string resource, by offset and length,
            ' instead of an inline string. It relies on SetStringResourcePointer having run in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(116925, 261, True))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button. It goes to default.aspx in the browser without a
            ' postback, so no validator runs and nothing is saved.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body for mainContent, built in render order: the error panel, then the search
        ''' table with the receipt box, its validator and Find, then pnlDisplay.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' Added first, so any error message appears above both tables.
            Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "       <tr>" & vbCrLf & "<td>Receipt No</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim receiptBox As System.Web.UI.WebControls.TextBox = __BuildControltxtReceiptNO()
            parser.AddParsedSubObject(receiptBox)
            Dim receiptRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            ' The validator sits right after the receipt box so its "*" shows beside that field.
            parser.AddParsedSubObject(receiptRequired)
            ' Only a line break separates the receipt validator's asterisk from the Find button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' The search table is fully closed here, before pnlDisplay is added, so the details
            ' render as a separate table beneath it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr> " & vbCrLf & "</tbody>" & vbCrLf & " </table>" & vbCrLf & "  "))
            Dim displayPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        End Sub

        ''' <summary>
        ''' Sets page-level options and registers the two templates. Nothing inside the templates is
        ''' built here, so the base-class control fields stay empty until the master page is
        ''' applied, which happens before the page's Init events.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_correctfinerrors_aspx)
            ' The two content templates below fill the headContent and mainContent placeholders of
            ' iAdmin.master. Their names must match that master.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            ' After a Find or Save postback the browser returns to the same scroll position.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            ' Culture is set before any control is built or any text added.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            ' Only whitespace literals are added straight to the page. With a master page set,
            ' every other piece of content must come through the content templates registered
            ' above.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The base call comes first, then the string-resource pointer, the tree and the
        ''' dependencies. ValidateInput comes last. It makes later reads of form, query-string and
        ''' cookie values throw when they contain markup-like input, and that includes the reads
        ''' made by the Find and Save handlers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed constant, so the value is the same for every instance and every request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 768385821
        End Function

        ''' <summary>
        ''' Forwards the handler call to Page.ProcessRequest. That call runs the whole page
        ''' lifecycle, including FrameworkInitialize and, on postback, the Find and Save click
        ''' handlers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

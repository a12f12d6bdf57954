' Builds the control tree for a page that looks up a payment by receipt number and shows its
' details for correction. FrameworkInitialize calls __BuildControlTree, which binds the master
' page and registers a head template (ScriptManager and four hidden fields) and a main template.
' The main template holds a hidden error panel, a receipt search row and a hidden details panel
' ending in Save. Validation group "Finder" covers the receipt number and Find, while "Validator"
' covers the detail fields and Save. Each builder stores its control in the inherited field before
' configuring it.
Option Strict On
Option Explicit On


Namespace ASP
''' <summary>
''' Implementing IRequiresSessionState makes ASP.NET load the user's session with read and write
''' access for each request this page handles.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_setups_correctfinerrors_aspx
    Inherits myFinance_Setups_CorrectFinErrors
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' This flag is shared across instances and guards the one-time setup in the constructor. After
    ''' the first construction, later instances skip directly to the timeout assignment.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped dependency list that the constructor builds once. FrameworkInitialize
    ''' hands it to AddWrappedFileDependencies for every instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' This is assigned on every instance, because the virtual path ties each page object to
        ' the .aspx markup it renders.
        MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/CorrectFinErrors.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' A bound of 3 gives four slots, indexes 0 through 3: the page, the master page and a
            ' code file for each.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Setups/CorrectFinErrors.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Setups/CorrectFinErrors.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout counts seconds, so 30000000 is roughly 347 days (30000000 / 86400). It is
        ' set on every construction, not only the first.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As System.Web.UI.ScriptManager
        Dim ctrl As System.Web.UI.ScriptManager = New System.Web.UI.ScriptManager()
        ' The field is assigned before configuration, so ScriptManager1 refers to this exact
        ' instance once the head template has run.
        ScriptManager1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        ' None of the four hidden fields gets an initial value. Each carries only what code writes
        ' into it, posting that value back with the form.
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnStdID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        hdnStdID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnStdID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnTermID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        hdnTermID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnTermID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPmtType() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        hdnPmtType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnPmtType"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim scriptManager As System.Web.UI.ScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        ' The hidden fields are added in a fixed order, with whitespace literals between them.
        ' Their position affects only the markup, because code reaches them through the inherited
        ' fields.
        Dim idField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim studentField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnStdID()
        parser.AddParsedSubObject(studentField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim termField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnTermID()
        parser.AddParsedSubObject(termField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim paymentTypeField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnPmtType()
        parser.AddParsedSubObject(paymentTypeField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ' With view state off, any error text is dropped on the next postback unless it is set
        ' again, so a stale message never reappears.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
        Dim ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
        pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ' The error panel starts hidden, so the whole error block, including lblError, renders
        ' nothing until Visible is set to true.
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Correct Payment Error"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtReceiptNO() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtReceiptNO = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The receipt box has no checks of its own. reqReceitNo below finds it by matching this ID
        ' string.
        ctrl.ID = "txtReceiptNO"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlreqReceitNo() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
        reqReceitNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqReceitNo"
        ' ControlToValidate is resolved by ID within the same naming container, so renaming
        ' txtReceiptNO also requires changing this string.
        ctrl.ControlToValidate = "txtReceiptNO"
        ctrl.ErrorMessage = "Required"
        ' This validator is in group "Finder", so only btnFind triggers it. An empty receipt
        ' number blocks Find but does not affect Save.
        ctrl.ValidationGroup = "Finder"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The "*" child becomes the validator's displayed text, shown beside the box when the
        ' check fails. ErrorMessage "Required" is what a validation summary would list.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Find"
        ' Find triggers only the "Finder" validators. It is therefore never held back by the
        ' amount, payee or other detail fields in the hidden panel.
        ctrl.ValidationGroup = "Finder"
        ctrl.CssClass = "button"
        ' A pixel Unit of 47.0 renders as a width of 47px on the button.
        ctrl.Width = New System.Web.UI.WebControls.Unit(47.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ' The click handler is attached during tree construction, so btnFind_Click is raised on
        ' postback after "Finder" validation has run.
        AddHandler ctrl.Click, AddressOf Me.btnFind_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Payment Details"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPmtAmount() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtPmtAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPmtAmount"
        ' This amount box is 100 pixels wide. Both RangeValidator1 and RequiredFieldValidator3
        ' point at it by this ID.
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRangeValidator1() As System.Web.UI.WebControls.RangeValidator
        Dim ctrl As System.Web.UI.WebControls.RangeValidator = New System.Web.UI.WebControls.RangeValidator()
        RangeValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RangeValidator1"
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.ControlToValidate = "txtPmtAmount"
        ' The bounds are strings converted with Type Double, so the accepted range is 0 through
        ' 100000000 inclusive. For example, "150.50" and "0" pass, while "-1", "100000000.01" and
        ' text that cannot convert to a Double fail.
        ctrl.MaximumValue = "100000000"
        ' An empty box passes a RangeValidator, so RequiredFieldValidator3 also checks the same
        ' box to reject a blank amount.
        ctrl.MinimumValue = "0"
        ctrl.Type = System.Web.UI.WebControls.ValidationDataType.Double
        ' Group "Validator" ties this check to btnSave alone, so Find never evaluates the amount.
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The "*" child is the visible marker, while ErrorMessage keeps the generic text
        ' "RangeValidator".
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ' This check and RangeValidator1 check the same box: "" fails here, and "abc" fails the
        ' range check, so only a numeric value from 0 to 100000000 gets through Save.
        ctrl.ControlToValidate = "txtPmtAmount"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPaymentAs() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtPaymentAs = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPaymentAs"
        ' The box starts with this fixed default. Because it is read-only, ASP.NET does not load a
        ' posted value into Text, so edits made in the browser are ignored on the server.
        ctrl.Text = "PMT OF FEES"
        ctrl.Width = New System.Web.UI.WebControls.Unit(272.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ' The box is read-only and starts non-empty, so this check fails only if code clears its
        ' Text.
        ctrl.ControlToValidate = "txtPaymentAs"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        ' Cash is preselected, so the list has a selection before any code runs. With no Value
        ' set, each ListItem uses its Text as its value, giving "Cash" and "Cheque".
        item.Selected = True
        item.Text = "Cash"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Text = "Cheque"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim cashItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
        __ctrl.Add(cashItem)
        Dim chequeItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
        __ctrl.Add(chequeItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpPaymentType() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        drpPaymentType = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpPaymentType"
        ' The list is disabled, so the user cannot change the payment type from the page; only
        ' code can change the selection.
        ctrl.Enabled = False
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ' This validator checks the list by ID. Because Cash is preselected and its value is
        ' non-empty, the check passes unless code clears the list or its selection.
        ctrl.ControlToValidate = "drpPaymentType"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtpayee() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtpayee = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpayee"
        ' The payee box starts empty and read-only, so RequiredFieldValidator5 fails on Save
        ' unless code has filled Text before validation.
        ctrl.Text = ""
        ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator5() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator5"
        ctrl.ControlToValidate = "txtpayee"
        ctrl.ErrorMessage = "Required"
        ' Like the other detail checks, this belongs to "Validator", so it only runs when Save is
        ' clicked.
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        lblBeginDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBeginDate"
        ctrl.Text = "Payment Date:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPmtDate() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtPmtDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPmtDate"
        ' The date and cashier boxes are read-only and start empty. Only code fills them, and
        ' browser edits are not loaded on postback.
        ctrl.Text = ""
        ctrl.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        Label2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Cashier:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCashier() As System.Web.UI.WebControls.TextBox
        Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtCashier = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCashier"
        ctrl.Text = ""
        ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ' The cashier box has no validator, so Save accepts it empty.
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
        Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        btnSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Save validates only the "Validator" group: amount range and required checks,
        ' payment-for, payment-type and payee. The receipt number is not rechecked.
        ctrl.ValidationGroup = "Validator"
        ' btnSave_Click runs on postback after "Validator" validation, whether or not the page
        ' turned out valid.
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
        Dim ctrl As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
        pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ' The details panel starts hidden, so the details table, its validators and Save stay out
        ' of the page until code sets Visible to true.
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The panel opens its own adminlist table, separate from the search table, with Label1 as
        ' its heading.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "  <table class=""adminlist"">" & vbCrLf & "  <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim headerLabel As System.Web.UI.WebControls.Label = __BuildControlLabel1()
        parser.AddParsedSubObject(headerLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & "        </thead>" & vbCrLf & "  <tbody>" & vbCrLf & "<tr>" & vbCrLf & "                <td> Amount:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim amountBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPmtAmount()
        parser.AddParsedSubObject(amountBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        ' The range check is added before the required check, so its "*" renders first beside the
        ' amount box.
        Dim amountRange As System.Web.UI.WebControls.RangeValidator = __BuildControlRangeValidator1()
        parser.AddParsedSubObject(amountRange)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim amountRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(amountRequired)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                       </td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                 " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Payment For:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
        Dim paymentForBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPaymentAs()
        parser.AddParsedSubObject(paymentForBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" "))
        Dim paymentForRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(paymentForRequired)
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
        Dim dateLabel As System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
        parser.AddParsedSubObject(dateLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                                                      " & vbCrLf & vbTab & "            "))
        Dim dateBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPmtDate()
        parser.AddParsedSubObject(dateBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "  " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
        Dim cashierLabel As System.Web.UI.WebControls.Label = __BuildControlLabel2()
        parser.AddParsedSubObject(cashierLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>                        " & vbCrLf & vbTab & "            "))
        Dim cashierBox As System.Web.UI.WebControls.TextBox = __BuildControltxtCashier()
        parser.AddParsedSubObject(cashierBox)
        ' The markup between the cashier box and the Save button is read from the page's string
        ' resource rather than held inline.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(73883, 261, True))
        Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates to default.aspx in the browser. It posts
        ' nothing and runs no validators.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        ' The main content renders in this order: the error panel, then the search table, then the
        ' details panel.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "           <tr>" & vbCrLf & "                <td>Receipt No</td>" & vbCrLf & "                <td>" & vbCrLf & "                "))
        Dim receiptBox As System.Web.UI.WebControls.TextBox = __BuildControltxtReceiptNO()
        parser.AddParsedSubObject(receiptBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim receiptRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqReceitNo()
        parser.AddParsedSubObject(receiptRequired)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "        </tr> " & vbCrLf & "    </tbody>" & vbCrLf & " </table>" & vbCrLf & "  "))
        ' The details panel is added after the search table, so once shown, the payment details
        ' appear beneath the receipt-number row.
        Dim displayPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_correctfinerrors_aspx)
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        ' After a postback such as Find or Save, the browser is returned to the same scroll
        ' position instead of the top of the page.
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        ' Culture is initialized before the templates are registered, so it is in place before any
        ' content control is created.
        Me.InitializeCulture()
        ' The templates are registered here and built later, when the master page fills its
        ' headContent and mainContent placeholders. Until then, hdnID, txtReceiptNO and the other
        ' control fields are Nothing.
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This must run before any template builder, since the resource-based literal inside
        ' pnlDisplay reads from this string resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so posted values such as the receipt number are checked for
        ' markup-like input when first read.
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' This value is fixed for the page type. ASP.NET checks it when view state is posted back,
        ' so changing it makes view state already sent to browsers invalid.
        Return 1868238984
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace

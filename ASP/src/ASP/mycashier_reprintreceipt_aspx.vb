' Builds the control tree for the receipt re-print page, which sits in the mainContent region of
' iCash.master. FrameworkInitialize calls __BuildControlTree, which registers
' __BuildControlContent1 as the content template. That method calls the per-control builders in
' page order. Each builder stores its control in a same-named base-class field, so the handlers in
' myCashier_ReprintReceipt can reach it. Three validation groups keep the student lookup, the
' receipt lookup and the payment query apart, and the payments grid is built inside pnlDisplay,
' which starts hidden.
Option Strict On
Option Explicit On


Namespace ASP
''' <summary>
''' Page handler type for ReprintReceipt.aspx. It adds no request logic of its own: it builds
''' controls, wires events to base-class handlers and passes each request to the base Page.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class mycashier_reprintreceipt_aspx
    Inherits myCashier_ReprintReceipt
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance in the application. The first constructor call sets it, and later
    ''' instances skip the dependency setup and reuse the shared values below.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Passed to SetStringResourcePointer in FrameworkInitialize. The constructor assigns Nothing
    ''' to it on first construction.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the dependency paths. It is built once and then added to each page instance
    ''' in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Runs once per request, because a new page object handles each request. Only the block
    ''' guarded by __initialized is shared across requests.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the shared check, because each page object needs its own
        ' virtual path.
        MyBase.AppRelativeVirtualPath = "~/myCashier/ReprintReceipt.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' An upper bound of 3 makes a four-element array with exactly one slot per path below.
            ' Adding a path means raising the bound as well, or the new assignment throws
            ' IndexOutOfRangeException.
            Dim dependencies(3) As String
            dependencies(0) = "~/myCashier/ReprintReceipt.aspx"
            dependencies(1) = "~/myCashier/iCash.master"
            dependencies(2) = "~/myCashier/iCash.master.cs"
            dependencies(3) = "~/myCashier/ReprintReceipt.aspx.cs"
            ' The flag is set only after this call returns. If GetWrappedFileDependencies throws,
            ' __initialized stays False and the next construction runs the setup again.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds. 30000000 divided by 86400 is about 347 days, so a
        ' long-running request is in practice not cut off.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Every __BuildControl method follows one pattern: create the control, store it in the
    ''' matching base-class field, set its ID and properties, then return it so the caller can add
    ''' it to its parent. Each ID must stay the same as the field name and as any ControlToValidate
    ''' that points at it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblError() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        lblError = ctrl
        ' ApplyStyleSheetSkin applies the page theme's skin, if one exists, before the explicit
        ' property values below are set.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ' With view state off, text placed in lblError lasts only for the request that set it. The
        ' next postback renders it empty unless code sets it again.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As New Global.System.Web.UI.WebControls.Panel()
        pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ' Hidden at start, so neither the error markup nor lblError is rendered until code sets
        ' Visible to True.
        ctrl.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        ' The label is placed between two literal fragments, so its text appears inside the <ul>
        ' of the error list. The opening and closing fragments must stay paired, or the rendered
        ' HTML is left unbalanced.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ' Fixed heading text for the search table. No code in this class changes it.
        ctrl.Text = "Re-print Student Fees Payments Receipt"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ' Starts empty. Whatever text a handler writes here is shown in the header row under the
        ' page heading.
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' Must equal the ID given to the text box. If the target ID is not found, the validator
        ' throws when it checks its properties.
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ' Group Find ties this validator to btnFind only. Clicking Find for a receipt therefore
        ' does not require a student ID.
        ctrl.ValidationGroup = "Find"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        ' The literal child becomes the validator's display text, so an asterisk appears next to
        ' the box while "Required" remains the error message.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFind() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Display"
        ctrl.ValidationGroup = "Find"
        ctrl.CssClass = "button"
        ' 63.0R is a Double literal, so the button is 63 pixels wide, the same width as
        ' btnFindReceipt.
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(63.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' Before raising Click, the button validates group Find on the server. Click is still
        ' raised when validation fails, so the handler sees the outcome only through the page's
        ' IsValid.
        AddHandler ctrl.Click, AddressOf btnFind_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtReceiptNo() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtReceiptNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtReceiptNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ' Points at the receipt-number box. Group FindReceipt below pairs this check only with
        ' btnFindReceipt.
        ctrl.ControlToValidate = "txtReceiptNo"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "FindReceipt"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFindReceipt() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        btnFindReceipt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFindReceipt"
        ctrl.Text = "Find"
        ctrl.ValidationGroup = "FindReceipt"
        ctrl.CssClass = "button"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(63.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' btnFindReceipt_Click receives the click after group FindReceipt has been validated.
        ' txtStudentID is not checked for this button.
        AddHandler ctrl.Click, AddressOf btnFindReceipt_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPSchInfo() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        lblPSchInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPSchInfo"
        ' Heading of the table inside pnlDisplay. It is seen only when that panel is made visible.
        ctrl.Text = "Student Payment Details"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        txtName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ' A read-only TextBox ignores posted-back values, so the name shown is only what server
        ' code writes into Text.
        ctrl.ReadOnly = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(238.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        lbTitle = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "School Year:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.WebControls.ListItem
        ' Placeholder with an empty value. A RequiredFieldValidator's InitialValue defaults to the
        ' empty string, so leaving this item selected fails group Validator.
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim item As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control3()
        ' Adds the placeholder as item 0 before any data binding happens.
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopSchYear() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As New Global.System.Web.UI.WebControls.DropDownList()
        dopSchYear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSchYear"
        ' Keeps the "-" placeholder at index 0 when years are bound. Existing items are not
        ' cleared, so binding twice in one request appends the years a second time.
        ctrl.AppendDataBoundItems = True
        ' Posts back as soon as a different year is picked and raises
        ' dopSchYear_SelectedIndexChanged. A DropDownList does not validate by default, so this
        ' postback checks no group.
        ctrl.AutoPostBack = True
        ' Bound rows must provide AcademicYear for the visible text and YearID for the item value,
        ' or binding fails.
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __BuildControl__control2(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopSchYear"
        ctrl.ErrorMessage = "Required"
        ' Group Validator joins this check with the term check and btnGetFees. Get Payments
        ' therefore needs both a real year and a real term.
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblProg() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        lblProg = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblProg"
        ctrl.Text = "Term Name:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "-"
        ' Same empty-value placeholder as the year list. It makes RequiredFieldValidator1 fail
        ' until a term is chosen.
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim item As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control5()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopTerm() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As New Global.System.Web.UI.WebControls.DropDownList()
        dopTerm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ' No AutoPostBack is set here, so choosing a term does nothing on the server until
        ' btnGetFees is clicked.
        ctrl.AppendDataBoundItems = True
        ' Bound rows must provide TermName and TermID columns.
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        __BuildControl__control4(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnGetFees() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        btnGetFees = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetFees"
        ctrl.Text = "Get Payments"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        ' btnGetFees_Click runs after group Validator has been validated on the server.
        AddHandler ctrl.Click, AddressOf btnGetFees_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.CommandField
        Dim field As New Global.System.Web.UI.WebControls.CommandField()
        ' A Select command shown as a button captioned Print. Clicking it raises
        ' SelectedIndexChanging on grd, which goes to grd_SelectedIndexChanging. That handler can
        ' read the row's values from DataKeys.
        field.ButtonType = Global.System.Web.UI.WebControls.ButtonType.Button
        field.SelectText = "Print"
        field.ShowCancelButton = False
        field.ShowSelectButton = True
        field.ControlStyle.CssClass = "button"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.DataBoundLiteralControl
        ' Two static strings and one data-bound string. They render as static 0, bound 0, static
        ' 1, which puts whitespace around the row number.
        Dim literal As New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                   ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control10
        Return literal
    End Function

    ''' <summary>
    ''' Fills the No column. DataItemIndex counts from zero across the whole data source, so adding
    ''' 1 shows 1 on the first row. With the default PageSize of 10, the first row of page 2 shows
    ''' 11.
    ''' </summary>
    Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl = DirectCast(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the grid row that owns the template, and that row implements
        ' IDataItemContainer. The DirectCast throws if this literal is ever bound outside such a
        ' container.
        Dim container As Global.System.Web.UI.IDataItemContainer = DirectCast(literal.BindingContainer, Global.System.Web.UI.IDataItemContainer)
        ' Formatted with the current culture, which InitializeCulture may have set for this
        ' request.
        literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim literal As Global.System.Web.UI.DataBoundLiteralControl = __BuildControl__control10()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.TemplateField
        Dim field As New Global.System.Web.UI.WebControls.TemplateField()
        ' The builder runs __BuildControl__control9 once for each data row. Passing Nothing means
        ' no two-way values are extracted from the template.
        field.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "No"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "ReceiptNo"
        field.HeaderText = "Receipt No"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "PaymentType"
        field.HeaderText = "Payment Type"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Amount"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "PaymentDate"
        field.HeaderText = "PaymentDate"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "PaymentAs"
        field.HeaderText = "Payment As"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "Payee"
        field.HeaderText = "Payed By"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "CashierID"
        field.HeaderText = "Cashier"
        Return field
    End Function

    ''' <summary>
    ''' Columns appear in the order they are added: the Print button, the row number, then seven
    ''' bound fields from ReceiptNo to CashierID, nine columns in all.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Global.System.Web.UI.WebControls.DataControlFieldCollection)
        Dim printField As Global.System.Web.UI.WebControls.CommandField = __BuildControl__control7()
        __ctrl.Add(printField)
        Dim numberField As Global.System.Web.UI.WebControls.TemplateField = __BuildControl__control8()
        __ctrl.Add(numberField)
        Dim receiptNoField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control11()
        __ctrl.Add(receiptNoField)
        Dim paymentTypeField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control12()
        __ctrl.Add(paymentTypeField)
        Dim amountField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control13()
        __ctrl.Add(amountField)
        Dim paymentDateField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control14()
        __ctrl.Add(paymentDateField)
        Dim paymentAsField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control15()
        __ctrl.Add(paymentAsField)
        Dim payeeField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control16()
        __ctrl.Add(payeeField)
        Dim cashierField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control17()
        __ctrl.Add(cashierField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As Global.System.Web.UI.WebControls.GridView
        Dim ctrl As New Global.System.Web.UI.WebControls.GridView()
        grd = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' Turning off auto-generation keeps the grid to the nine columns defined above, whatever
        ' other columns the bound data carries.
        ctrl.AutoGenerateColumns = False
        Dim grid As Global.System.Web.UI.WebControls.GridView = ctrl
        ' An upper bound of 10 gives eleven key names. Each must be a column of the data bound to
        ' grd, because the grid reads every key from each row during binding. Balance, BankID,
        ' PaymentVoucher and TermID are not shown as columns, but they stay available per row
        ' through DataKeys.
        Dim keyNames(10) As String
        keyNames(0) = "TermID"
        keyNames(1) = "ReceiptNo"
        keyNames(2) = "PaymentType"
        keyNames(3) = "Amount"
        keyNames(4) = "PaymentDate"
        keyNames(5) = "PaymentAs"
        keyNames(6) = "Payee"
        keyNames(7) = "CashierID"
        keyNames(8) = "Balance"
        keyNames(9) = "BankID"
        keyNames(10) = "PaymentVoucher"
        grid.DataKeyNames = keyNames
        ' No PageSize is set, so pages hold the default of 10 rows. Each pager click raises
        ' PageIndexChanging, which goes to grd_PageIndexChanging.
        ctrl.AllowPaging = True
        __BuildControl__control6(ctrl.Columns)
        AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
        ' Fires before the selected row changes. The event arguments carry the row index the Print
        ' button was clicked on.
        AddHandler ctrl.SelectedIndexChanging, AddressOf grd_SelectedIndexChanging
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As New Global.System.Web.UI.WebControls.Panel()
        pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ' Hidden at start. The year and term lists, the Get Payments button and the grid inside it
        ' are not rendered until code shows the panel.
        ctrl.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
        Dim infoLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblPSchInfo()
        parser.AddParsedSubObject(infoLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim nameBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
        Dim titleLabel As Global.System.Web.UI.WebControls.Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim yearList As Global.System.Web.UI.WebControls.DropDownList = __BuildControldopSchYear()
        parser.AddParsedSubObject(yearList)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim yearValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim termLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblProg()
        parser.AddParsedSubObject(termLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
        Dim termList As Global.System.Web.UI.WebControls.DropDownList = __BuildControldopTerm()
        parser.AddParsedSubObject(termList)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim termValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(termValidator)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                <td></td>" & vbCrLf & "                <td>"))
        Dim getFeesButton As Global.System.Web.UI.WebControls.Button = __BuildControlbtnGetFees()
        parser.AddParsedSubObject(getFeesButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" </td>" & vbCrLf & "                </tr>                " & vbCrLf & "                 </tbody>  " & vbCrLf & "                                             " & vbCrLf & "  </table>              " & vbCrLf & "  "))
        ' The grid lies outside the inner HTML table but still inside pnlDisplay, so it is shown
        ' and hidden together with the panel.
        Dim paymentsGrid As Global.System.Web.UI.WebControls.GridView = __BuildControlgrd()
        parser.AddParsedSubObject(paymentsGrid)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "   " & vbCrLf & " "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' The relative src resolves against the page's URL, so moving the page to a different
        ' folder depth breaks the script path.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        Dim hiddenId As Global.System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenId)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim errorPanel As Global.System.Web.UI.WebControls.Panel = __BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As Global.System.Web.UI.WebControls.Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</th>" & vbCrLf & "                    </tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </thead>" & vbCrLf & "            " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim studentIdBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        Dim studentIdValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(studentIdValidator)
        ' The Search anchor runs client-side script only. It causes no postback, so no validation
        ' group is checked.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">" & vbCrLf & "    Search</a>" & vbCrLf))
        Dim findButton As Global.System.Web.UI.WebControls.Button = __BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>    " & vbCrLf & "<tr>" & vbCrLf & "<td>Receipt No</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim receiptNoBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtReceiptNo()
        parser.AddParsedSubObject(receiptNoBox)
        Dim receiptNoValidator As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(receiptNoValidator)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        Dim findReceiptButton As Global.System.Web.UI.WebControls.Button = __BuildControlbtnFindReceipt()
        parser.AddParsedSubObject(findReceiptButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr><td colspan=""2""></td></tr>" & vbCrLf & "</table>" & vbCrLf))
        Dim displayPanel As Global.System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(93002, 283, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As mycashier_reprintreceipt_aspx)
        ' Keeps the browser's scroll position across postbacks, such as the auto postback from the
        ' year list.
        __ctrl.MaintainScrollPositionOnPostBack = True
        ' The page renders inside iCash.master. Content goes only into the placeholder registered
        ' below.
        __ctrl.MasterPageFile = "~/myCashier/iCash.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' "mainContent" must match a ContentPlaceHolder ID in iCash.master. The template is
        ' instantiated only when the master page creates that placeholder.
        MyBase.AddContentTemplate("mainContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization runs first. The resource pointer is set next, before
        ' __BuildControlTree, because resource-based literal controls read their text through it.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Ties the shared dependency list to this instance after the tree is built.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation for form, query-string and cookie values. Each collection is
        ' checked when first read, and markup-like input raises HttpRequestValidationException at
        ' that point.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -358049162
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

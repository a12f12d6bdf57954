' Builds the control tree for a page that corrects a recorded expense: the user picks an expense
' type, then sees a grid of matching expenses and a payment-detail form. The partial-free class
' extends myFund_Correction_Expense and only constructs controls, assigning each one to a field of
' that base class. Event handlers such as dopExType_SelectedIndexChanged and btnFind_Click are
' wired here, but their logic lives in the base class. FrameworkInitialize drives construction. It
' registers two content builders against the iFund.master placeholders, and those builders call
' the per-control factory methods in nesting order. Shared fields cache the file-dependency list
' once, so later page instances skip that work.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class that ASP.NET instantiates per request for ~/myFund/Correction/Expense.aspx; all
    ''' behaviour beyond control construction comes from the inherited myFund_Correction_Expense
    ''' type.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_correction_expense_aspx
        Inherits myFund_Correction_Expense

        ''' <summary>
        ''' Shared across every instance of the page, so the dependency setup in the constructor
        ''' runs for the first instance only and is reused afterwards.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; the resource-based literal at
        ''' the end of pnlDisplay reads its markup through this pointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list built once from the four paths in the constructor and
        ''' re-attached to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the page's virtual path and per-request timeout on every construction, but builds
        ''' the shared dependency list only on first use.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' The app-relative path must match the requested page so relative URLs, the master
            ' page path and theme lookup resolve from ~/myFund/Correction/.
            MyBase.AppRelativeVirtualPath = "~/myFund/Correction/Expense.aspx"
            ' Guard keeps the dependency array from being rebuilt for each request; once
            ' __initialized is True the block is skipped.
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim with upper bound 3 gives four slots, indexes 0 through 3, one per dependency
                ' path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Correction/Expense.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Correction/Expense.aspx.cs"
                ' A change to any of these four paths makes the runtime treat the cached page as
                ' stale.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Server.ScriptTimeout is measured in seconds and is set here for every request that
            ' constructs this page.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Builder for the "headContent" placeholder; it contributes only a line break to the
        ''' master's head region.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The message label inside pnlError; the base class fills lblError through the field
        ''' assigned here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, any message set on one request is not carried into the next
            ' postback, so the label starts empty unless code sets it again.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Error box wrapper; it renders the definition-list markup around lblError but starts
        ''' hidden, so it appears only when code-behind sets Visible to True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' Literal opening markup comes first and the closing markup in the next-but-one call,
            ' so lblError sits inside the <ul> element; reordering these calls would move the
            ' label outside the list.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Correct Expense Error"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder entry "-" with an empty value, so the Value of an unselected expense type is
        ''' the empty string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Seeds the expense-type list with the single placeholder item before any data binding
        ''' adds real types.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        ''' <summary>
        ''' Expense-type selector, bound by the base class to rows exposing ExpenseTypeID and
        ''' ExpenseType columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopExType() As DropDownList
            Dim ctrl As New DropDownList()
            dopExType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopExType"
            ctrl.DataValueField = "ExpenseTypeID"
            ctrl.DataTextField = "ExpenseType"
            ' AppendDataBoundItems keeps the "-" placeholder at the top when data binding adds the
            ' bound types. Without it, binding would clear the placeholder.
            ctrl.AppendDataBoundItems = True
            ' Changing the selection posts back at once and raises dopExType_SelectedIndexChanged,
            ' without waiting for the Find button.
            ctrl.AutoPostBack = True
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopExType_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Find button that raises btnFind_Click in the base class.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim ctrl As New Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ' Validation group "Finder" differs from the "Validator" group used by every validator
            ' on this page. A Find click therefore does not run the payment-field validators.
            ctrl.ValidationGroup = "Finder"
            ctrl.CssClass = "button"
            ctrl.Width = New Unit(47.0R, UnitType.Pixel)
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Payment Details"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtAmount() As TextBox
            Dim ctrl As New TextBox()
            txtPmtAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtAmount"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Range check on the payment amount, which the base class can reach through
        ''' RangeValidator1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtPmtAmount"
            ' Bounds are compared as Double and are inclusive. For example, "250.5" passes, "-1"
            ' fails, and "100000001" fails. A non-numeric entry such as "abc" also fails because
            ' it cannot convert to Double.
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "0"
            ' A RangeValidator accepts an empty input, which is why RequiredFieldValidator3 also
            ' watches txtPmtAmount to reject a blank amount.
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The literal child becomes the validator's displayed text, so a failing field shows
            ' "*" beside it while ErrorMessage stays available for a summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Rejects an empty or whitespace-only amount. Together with RangeValidator1, an amount
        ''' must be present and lie between 0 and 100000000.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Payment description box, prefilled with "PMT OF FEES" and read-only, so the user cannot
        ''' edit it in the browser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPaymentAs() As TextBox
            Dim ctrl As New TextBox()
            txtPaymentAs = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPaymentAs"
            ctrl.Text = "PMT OF FEES"
            ctrl.Width = New Unit(272.0R, UnitType.Pixel)
            ' A read-only TextBox does not take its value from posted form data. Its Text
            ' therefore comes from this default or from what the server sets.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "txtPaymentAs"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Cash is the default selection. It has no explicit Value, so its Value falls back to its
        ''' Text, "Cash".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Selected = True
            item.Text = "Cash"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Text = "Cheque"
            Return item
        End Function

        ''' <summary>
        ''' Fills the payment-type list with Cash then Cheque, in that order. Cash stays first and
        ''' selected.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim cashItem As ListItem = __BuildControl__control5()
            __ctrl.Add(cashItem)
            Dim chequeItem As ListItem = __BuildControl__control6()
            __ctrl.Add(chequeItem)
        End Sub

        ''' <summary>
        ''' Payment-type list, disabled here so the user cannot change it. Any other choice has to
        ''' be made by server code.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrpPaymentType() As DropDownList
            Dim ctrl As New DropDownList()
            drpPaymentType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpPaymentType"
            ' A disabled list renders with the disabled attribute and does not post a selection,
            ' so the server-side selection stays as set on the server.
            ctrl.Enabled = False
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Checks that drpPaymentType's selected value differs from the empty initial value; with
        ''' "Cash" or "Cheque" selected this always passes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ctrl.ControlToValidate = "drpPaymentType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Payer name box, empty and read-only, so it can only show a value the base class
        ''' supplies.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpayee() As TextBox
            Dim ctrl As New TextBox()
            txtpayee = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtpayee"
            ctrl.Text = ""
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Because txtpayee starts empty and cannot be typed into, the "Validator" group stays
        ''' invalid until server code fills the payer name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ctrl.ControlToValidate = "txtpayee"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim ctrl As New Label()
            lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Payment Date:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Payment date display; like the cashier box, it starts empty and is read-only, so its
        ''' text must be set by server code.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtDate() As TextBox
            Dim ctrl As New TextBox()
            txtPmtDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtDate"
            ctrl.Text = ""
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Cashier:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCashier() As TextBox
            Dim ctrl As New TextBox()
            txtCashier = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCashier"
            ctrl.Text = ""
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Multi-line comment box and the only editable free-text field in the payment details,
        ''' apart from the amount.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtComments() As TextBox
            Dim ctrl As New TextBox()
            txtComments = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtComments"
            ctrl.TextMode = TextBoxMode.MultiLine
            Return ctrl
        End Function

        ''' <summary>
        ''' Payment-detail form wrapped in a table. It starts hidden, so the base class must set
        ''' Visible to True before the amount, payer, date, cashier and comment fields render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim ctrl As New Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ' Hidden panels do not render their children, so the validators inside do not emit
            ' client script while the panel is hidden.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  <table class=""adminlist"">" & vbCrLf & "      <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">"))
            Dim headerLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(headerLabel)
            parser.AddParsedSubObject(New LiteralControl("</th>" & vbCrLf & "            </tr>            " & vbCrLf & "      </thead>" & vbCrLf & "      <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td> Amount:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim amountBox As TextBox = __BuildControltxtPmtAmount()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRange As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                 <td>Payment For:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentAsBox As TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(paymentAsBox)
            parser.AddParsedSubObject(New LiteralControl(" "))
            Dim paymentAsRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(paymentAsRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>    " & vbCrLf & "            <tr>" & vbCrLf & "                 <td>Payment Type:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentTypeList As DropDownList = __BuildControldrpPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            Dim paymentTypeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(paymentTypeRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>   " & vbCrLf & "            <tr>" & vbCrLf & "                 <td>Paid By:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim payeeBox As TextBox = __BuildControltxtpayee()
            parser.AddParsedSubObject(payeeBox)
            parser.AddParsedSubObject(New LiteralControl(" "))
            Dim payeeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(payeeRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>  " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim dateLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim dateBox As TextBox = __BuildControltxtPmtDate()
            parser.AddParsedSubObject(dateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim cashierLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(cashierLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>                        " & vbCrLf & "                    "))
            Dim cashierBox As TextBox = __BuildControltxtCashier()
            parser.AddParsedSubObject(cashierBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Comments:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim commentsBox As TextBox = __BuildControltxtComments()
            parser.AddParsedSubObject(commentsBox)
            ' The panel's closing markup comes from the page's string resource block, which is why
            ' SetStringResourcePointer must run before the tree is built.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(92657, 345, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' Status label above the expense grid, empty until the base class sets it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblInfo() As Label
            Dim ctrl As New Label()
            lblInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblInfo"
            Return ctrl
        End Function

        ''' <summary>
        ''' Each bound field reads the named column from the grid's data source. A data source
        ''' without ExpenseDate, Amount, Descr, InvoiceNo or CashierID causes a binding error for
        ''' that column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "ExpenseDate"
            field.HeaderText = "Expense Date"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "Amount"
            field.HeaderText = "Amount Involved"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Description"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            field.DataField = "InvoiceNo"
            field.HeaderText = "Invoice No."
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "CashierID"
            field.HeaderText = "Recorded By"
            Return field
        End Function

        ''' <summary>
        ''' Adds the five bound columns in display order: date, amount, description, invoice number,
        ''' recorded-by. Reordering these Add calls reorders the grid columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
            Dim dateField As BoundField = __BuildControl__control8()
            __ctrl.Add(dateField)
            Dim amountField As BoundField = __BuildControl__control9()
            __ctrl.Add(amountField)
            Dim descriptionField As BoundField = __BuildControl__control10()
            __ctrl.Add(descriptionField)
            Dim invoiceField As BoundField = __BuildControl__control11()
            __ctrl.Add(invoiceField)
            Dim cashierField As BoundField = __BuildControl__control12()
            __ctrl.Add(cashierField)
        End Sub

        ''' <summary>
        ''' Expense grid whose rows the base class binds to the expenses matching the chosen type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdExp() As GridView
            Dim ctrl As New GridView()
            grdExp = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdExp"
            ' With auto-generation off, only the five declared columns appear, even if the data
            ' source has more fields.
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            ' The key name array holds a single entry, so each row's DataKeys entry carries that
            ' row's ExpenseID without showing it as a column.
            Dim keyNames(0) As String
            keyNames(0) = "ExpenseID"
            grid.DataKeyNames = keyNames
            __BuildControl__control7(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Visible container for the info label and the expense grid. Unlike pnlDisplay and
        ''' pnlError, it renders unless code hides it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlData() As Panel
            Dim ctrl As New Panel()
            pnlData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlData"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim infoLabel As Label = __BuildControllblInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim expenseGrid As GridView = __BuildControlgrdExp()
            parser.AddParsedSubObject(expenseGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builder for the "mainContent" placeholder. It lays out the error box, the search table,
        ''' the hidden payment form and the data panel, in that render order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "           <tr>" & vbCrLf & "                <td>* Expense Type:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim expenseTypeList As DropDownList = __BuildControldopExType()
            parser.AddParsedSubObject(expenseTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim dataPanel As Panel = __BuildControlpnlData()
            parser.AddParsedSubObject(dataPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Applies page-level settings, then registers the content builders. Those builders run
        ''' later, when the master page instantiates its placeholders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_correction_expense_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' Content templates only render if iFund.master declares placeholders with IDs
            ' "headContent" and "mainContent"; renaming either side drops that content.
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is initialized before any controls are built, so culture-sensitive parsing,
            ' such as the RangeValidator's Double bounds, follows the request culture.
            Me.InitializeCulture()
            ' Builders are passed as delegates instead of being called here. This defers
            ' construction of every content control until the master page asks for it.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs early in the page life cycle and fixes the required order: base setup, string
        ''' resource pointer, control tree, dependencies, then input validation.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must precede __BuildControlTree because pnlDisplay's resource-based literal reads
            ' from this pointer while the tree is built.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Attaches the shared dependency list cached by the constructor to this instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request's form, query string and cookie collections for validation.
            ' Reading them later raises an error if they contain potentially dangerous markup.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed hash identifying this page type to the page framework, for example when
        ''' matching view state to its page; it must stay constant for a given page build.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1238226338
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for the other-payment page. The head area holds a hidden field. The main
' area has a form for amount, payment type, description and payment date, a Submit button, and a
' paged grid of payments. The constructor records the page's file dependencies once per type in
' shared fields, and FrameworkInitialize then builds the tree and attaches those dependencies.
' Each builder creates one control, stores it in the matching field inherited from
' myCashier_Payments_OthPayment, and returns it so the content builders can add it in render
' order.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Page class for ~/myCashier/Payments/OthPayment.aspx. It fills the controls and wires the
    ''' events that myCashier_Payments_OthPayment works with through its fields and handlers.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class mycashier_payments_othpayment_aspx
        Inherits myCashier_Payments_OthPayment

        ''' <summary>
        ''' Shared by every instance of this page type, so only the first instance that reaches the
        ''' constructor builds the dependency list; later instances skip that block and reuse
        ''' __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list built in the constructor. FrameworkInitialize hands it
        ''' to AddWrappedFileDependencies, so it must already be set when that runs, which the
        ''' constructor ensures.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myCashier/Payments/OthPayment.aspx"
            If Not __initialized Then
                ' VB array bounds are inclusive, so dependencies(3) has four slots, indices 0 to
                ' 3, one for each file listed below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myCashier/Payments/OthPayment.aspx"
                dependencies(1) = "~/myCashier/iCash.master"
                dependencies(2) = "~/myCashier/iCash.master.vb"
                dependencies(3) = "~/myCashier/Payments/OthPayment.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds. It sits outside the one-time block, so it is applied on
            ' every construction, not only the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Creates the head's hidden field and stores it in the inherited hdnID so page code can
        ''' read or set it. Unlike the other builders it does not apply a skin.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlhdnID() As HiddenField
            Dim hidden As New HiddenField()
            hdnID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnID"
            Return hidden
        End Function

        ''' <summary>
        ''' Fills the headContent placeholder with the hidden field between two whitespace literals,
        ''' added in the order they render.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllbTable() As Label
            Dim lbl As New Label()
            lbTable = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTable"
            lbl.Text = "Add New Payment"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllblinform() As Label
            Dim lbl As New Label()
            lblinform = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblinform"
            lbl.Text = "Columns marked (*) are Required"
            Return lbl
        End Function

        ''' <summary>
        ''' Amount box. Its ID is the target of both RangeValidator1 and RequiredFieldValidator3
        ''' through ControlToValidate, so renaming it means updating both.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControltxtPmtAmount() As TextBox
            Dim txt As New TextBox()
            txtPmtAmount = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtPmtAmount"
            txt.Width = New Unit(100.0R, UnitType.Pixel)
            Return txt
        End Function

        ''' <summary>
        ''' Accepts text that converts to Double between 0 and 100000000 inclusive: 250.75 passes,
        ''' while -5 and abc fail. An empty box passes this check, which is why
        ''' RequiredFieldValidator3 also watches the same box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim validator As New RangeValidator()
            RangeValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RangeValidator1"
            validator.ErrorMessage = "RangeValidator"
            validator.ControlToValidate = "txtPmtAmount"
            validator.MaximumValue = "100000000"
            validator.MinimumValue = "0"
            validator.Type = ValidationDataType.Double
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' On a validator a parsed literal becomes its Text, so a * shows beside the field
            ' while ErrorMessage is the text a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator3 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            validator.ControlToValidate = "txtPmtAmount"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' The -Choose- item has an empty Value, matching a RequiredFieldValidator's default
        ''' InitialValue, so leaving it selected makes RequiredFieldValidator4 fail.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control2(__ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControldopPaymentType() As DropDownList
            Dim dropDown As New DropDownList()
            dopPaymentType = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "dopPaymentType"
            ' Keeps the -Choose- item when the list is later data-bound. Without it, binding would
            ' clear the list, and the first real type would be preselected and pass the required
            ' check.
            dropDown.AppendDataBoundItems = True
            ' The data bound to this list must expose Type and TypeID, or binding fails with an
            ' error.
            dropDown.DataTextField = "Type"
            dropDown.DataValueField = "TypeID"
            __BuildControl__control2(dropDown.Items)
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator4 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator4"
            validator.ControlToValidate = "dopPaymentType"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControltxtPaymentAs() As TextBox
            Dim txt As New TextBox()
            txtPaymentAs = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtPaymentAs"
            txt.Text = ""
            txt.Width = New Unit(250.0R, UnitType.Pixel)
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllblBeginDate() As Label
            Dim lbl As New Label()
            lblBeginDate = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblBeginDate"
            lbl.Text = "Payment Date:"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControldbpPaymentDate() As BasicFrame.WebControls.BasicDatePicker
            Dim picker As New BasicFrame.WebControls.BasicDatePicker()
            dbpPaymentDate = picker
            Dim pickerControl As Control = picker
            pickerControl.TemplateControl = Me
            pickerControl.ApplyStyleSheetSkin(Me)
            pickerControl.ID = "dbpPaymentDate"
            ' Same pattern as the grid's Payment Date column, so the picker and the grid show
            ' dates alike.
            picker.DateFormat = "ddd, d. MMMM (yyyy)"
            picker.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.Both
            ' Picking a date posts the page back at once and raises SelectionChanged, which goes
            ' to the base class's dbpPaymentDate_SelectionChanged.
            picker.AutoPostBack = True
            AddHandler picker.SelectionChanged, AddressOf dbpPaymentDate_SelectionChanged
            Return picker
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator6 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator6"
            ' An empty picker fails this check, in the same Validator group as the amount and type
            ' checks.
            validator.ControlToValidate = "dbpPaymentDate"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControllblDateError() As Label
            Dim lbl As New Label()
            lblDateError = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblDateError"
            ' With view state off, a message set on this label is not restored on the next
            ' postback, so it shows only on the response where it was set.
            lbl.EnableViewState = False
            lbl.ForeColor = System.Drawing.Color.FromArgb(153, 0, 0)
            lbl.Visible = True
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlbtnSave() As Button
            Dim btn As New Button()
            btnSave = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSave"
            btn.Text = "Submit"
            btn.CssClass = "button"
            ' Submit validates only the Validator group: the range check and the three required
            ' checks. Server-side these run before btnSave_Click is raised, so Page.IsValid
            ' reflects them inside the handler.
            btn.ValidationGroup = "Validator"
            AddHandler btn.Click, AddressOf btnSave_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control5() As BoundField
            Dim field As New BoundField()
            field.DataField = "PaymentDate"
            field.HeaderText = "Payment Date"
            field.DataFormatString = "{0: ddd, d. MMMM (yyyy)}"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.DataField = "Amount"
            field.HeaderText = "Amount"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' Two static strings and one bound slot render as static 0, bound 0, static 1, so the
            ' payment type text sits between the two whitespace runs.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control9
            Return literal
        End Function

        ''' <summary>
        ''' Runs as each grid row binds. Eval reads PaymentTypeID from the current row's data item,
        ''' FieldNames.PaymentType receives that value, and the result is stored as text converted
        ''' with the current culture. Eval works only during data binding, so this handler depends
        ''' on being raised by the grid row.
        ''' </summary>
        Public Sub __DataBind__control9(sender As Object, e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.PaymentType(MyBase.Eval("PaymentTypeID")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control8(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            ' The extract method is Nothing, so this template only displays and returns no values
            ' to the grid on update.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "Payment Type"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "CashierID"
            field.HeaderText = "Cashier ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Descr"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "ReceiptNo"
            field.HeaderText = "Receipt No"
            Return field
        End Function

        ''' <summary>
        ''' Adds the columns in display order: date, amount, payment type, cashier, description and
        ''' receipt number. The bound data must supply PaymentDate, Amount, PaymentTypeID,
        ''' CashierID, Descr and ReceiptNo.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControl__control4(__ctrl As DataControlFieldCollection)
            Dim dateField As BoundField = __BuildControl__control5()
            __ctrl.Add(dateField)
            Dim amountField As BoundField = __BuildControl__control6()
            __ctrl.Add(amountField)
            Dim typeField As TemplateField = __BuildControl__control7()
            __ctrl.Add(typeField)
            Dim cashierField As BoundField = __BuildControl__control10()
            __ctrl.Add(cashierField)
            Dim descrField As BoundField = __BuildControl__control11()
            __ctrl.Add(descrField)
            Dim receiptField As BoundField = __BuildControl__control12()
            __ctrl.Add(receiptField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Only the six listed columns appear; other columns in the bound data are not shown.
            grid.AutoGenerateColumns = False
            Dim keyNames(1) As String
            keyNames(0) = "PaymentID"
            keyNames(1) = "TermID"
            ' Each row's DataKeys entry carries both PaymentID and TermID, so the bound data must
            ' contain both. keyNames(1) gives the two slots, indices 0 and 1.
            grid.DataKeyNames = keyNames
            grid.AllowPaging = True
            ' With 20 rows per page, 45 payments give three pages of 20, 20 and 5 rows.
            grid.PageSize = 20
            __BuildControl__control4(grid.Columns)
            ' The grid has no data source control, so paging depends on this handler. Without a
            ' handler GridView throws when a pager link is clicked.
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return grid
        End Function

        ''' <summary>
        ''' Fills mainContent. The order of AddParsedSubObject calls is the render order, with
        ''' literals carrying the table markup between the controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "          <tbody>" & vbCrLf & "              <tr>" & vbCrLf & "                <td> Amount:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim amountBox As TextBox = __BuildControltxtPmtAmount()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRange As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       </td>" & vbCrLf & "                 </tr>                   " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Payment For </td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim typeList As DropDownList = __BuildControldopPaymentType()
            parser.AddParsedSubObject(typeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            Dim typeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(typeRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Description:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim descriptionBox As TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(descriptionBox)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                 </tr>      " & vbCrLf & "                 " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim beginDateLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim datePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbpPaymentDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(dateRequired)
            Dim dateErrorLabel As Label = __BuildControllblDateError()
            parser.AddParsedSubObject(dateErrorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "                </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button: it goes to ../default.aspx without a postback, so no
            ' validator runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='../default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim paymentsGrid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(paymentsGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and registers content before child controls exist. The keys
        ''' headContent and mainContent must match ContentPlaceHolder IDs in iCash.master, or
        ''' loading the page fails.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As mycashier_payments_othpayment_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myCashier/iCash.master"
            __ctrl.Title = "Untitled Page"
            ' Runs the page's culture setup before the content is registered, so culture-dependent
            ' formatting later in the request, such as the payment type text, sees its result.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters: base setup first, then the control tree, then the dependencies stored by
        ''' the constructor. ValidateInput comes last and makes later reads of form, query string or
        ''' cookie values throw on input that looks like markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' A constant, so every instance of this page type reports the same hash code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -730469448
        End Function

        ''' <summary>
        ''' Passes straight to the base Page, whose request processing runs the full page life
        ''' cycle, including FrameworkInitialize.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

' Builds the income-recording page as ASP.NET controls. The constructor sets the page's virtual
' path and, on the first construction only, the list of four files the page depends on.
' FrameworkInitialize then builds the control tree, registers those dependencies and turns on
' request validation. The tree puts two hidden fields in the master page's headContent region, and
' a form above a paged GridView of payments in mainContent. Each builder creates one control,
' stores it in the page's field of the same name and wires its events to the base page's handlers.
Imports System.Web.UI
Imports System.Web.UI.WebControls


Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_oincome_default_aspx
        Inherits myFund_OIncome_Default

        ''' <summary>
        ''' Shared by all instances. It turns True after the first constructor run, so the
        ''' dependency list is wrapped once and reused afterwards.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list built by the first constructor. FrameworkInitialize
        ''' hands it to AddWrappedFileDependencies on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Gives the page its application-relative path, which the framework uses to resolve
            ' relative references made by this page.
            MyBase.AppRelativeVirtualPath = "~/myFund/OIncome/Default.aspx"
            If Not __initialized Then
                ' An upper bound of 3 gives four slots: the markup, the master page and two code
                ' files. A change to any of them invalidates the built page.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/OIncome/Default.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/OIncome/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This sits outside the If block, so it runs on every construction and each request
            ' gets the same script timeout.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Storing the new control in hdnID lets the base page read and write the hidden value.
            ' The ID must stay "hdnID" because posted form values are matched back to the control
            ' by its ID.
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            ' Fills the headContent placeholder. The order of the AddParsedSubObject calls is the
            ' render order, so the two hidden fields appear between whitespace literals.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenID As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenID)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenTermID As HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(hiddenTermID)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' Applying the stylesheet skin before the properties below are set lets those explicit
            ' values win over the theme.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Record New Income"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtAmount() As TextBox
            Dim ctrl As New TextBox()
            txtPmtAmount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtAmount"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            ' The validator sets no Display value, so it keeps the default and reserves space for
            ' its "*" even when the input is valid.
            Dim ctrl As New RangeValidator()
            RangeValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "0"
            ' Type Double makes the check numeric. For example, "12.5" passes, "-3" and
            ' "150000000" fail, and "abc" fails conversion. An empty box passes a RangeValidator,
            ' which is why RequiredFieldValidator3 also watches txtPmtAmount.
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child becomes the text shown next to the field when validation fails.
            ' ErrorMessage is what a validation summary would show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            ' The empty Value matters because RequiredFieldValidator4 keeps the default empty
            ' InitialValue. Leaving "-Choose-" selected therefore counts as no choice and blocks
            ' Submit.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(__ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopPaymentType() As DropDownList
            Dim ctrl As New DropDownList()
            dopPaymentType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopPaymentType"
            ' Without AppendDataBoundItems, binding would replace the static "-Choose-" item; with
            ' it, bound items are added after it. Each bound item takes its text from the source's
            ' Type column and its value from TypeID.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "Type"
            ctrl.DataValueField = "TypeID"
            ' AutoPostBack posts the form as soon as the selection changes, so
            ' dopPaymentType_SelectedIndexChanged runs on the server before Submit is pressed.
            ctrl.AutoPostBack = True
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopPaymentType_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' Checks the dropdown's selected value against the empty InitialValue, so the
            ' "-Choose-" placeholder fails this check.
            ctrl.ControlToValidate = "dopPaymentType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPaymentAs() As TextBox
            Dim ctrl As New TextBox()
            txtPaymentAs = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPaymentAs"
            ctrl.Text = ""
            ctrl.Width = New Unit(300.0, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim ctrl As New Label()
            lblBeginDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Payment Date:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldbpPaymentDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            dbpPaymentDate = ctrl
            ' The DirectCast calls reach these Control members through the base Control type
            ' rather than through the picker type.
            DirectCast(ctrl, Control).TemplateControl = Me
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, Control).ID = "dbpPaymentDate"
            ' Same pattern as the grid's PaymentDate column, so the form and the list show dates
            ' alike: short weekday, day number, full month name and the year in parentheses.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
            ' Picking a date posts back at once and raises dbpPaymentDate_SelectionChanged.
            ctrl.AutoPostBack = True
            AddHandler ctrl.SelectionChanged, AddressOf dbpPaymentDate_SelectionChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator6 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator6"
            ' Fails when the picker posts an empty value, so a payment cannot be submitted without
            ' a date.
            ctrl.ControlToValidate = "dbpPaymentDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblDateError() As Label
            Dim ctrl As New Label()
            lblDateError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDateError"
            ' With view state off, a message written here lasts only for the response that sets
            ' it. After the next postback the label is empty unless a handler writes to it again.
            ctrl.EnableViewState = False
            ctrl.ForeColor = System.Drawing.Color.FromArgb(153, 0, 0)
            ctrl.Visible = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Submit"
            ctrl.CssClass = "button"
            ' Submit runs only the validators in group "Validator", which are all four on this
            ' page. When client script is on, a failing field stops the postback before
            ' btnSave_Click is reached.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As CommandField
            Dim field As New CommandField()
            field.ButtonType = ButtonType.Button
            field.SelectText = "Print"
            field.ShowCancelButton = False
            ' The column renders as a button labelled "Print", but it issues the Select command.
            ' Clicking it raises the grid's SelectedIndexChanging event, handled by
            ' grd_SelectedIndexChanging.
            field.ShowSelectButton = True
            field.ControlStyle.CssClass = "button"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.DataField = "PaymentDate"
            field.HeaderText = "Payment Date"
            ' The space after "0:" is part of the format string, so each formatted date starts
            ' with a space.
            field.DataFormatString = "{0: ddd, d. MMMM (yyyy)}"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.DataField = "Amount"
            field.HeaderText = "Amount"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            ' Two static strings and one bound string render in the order static 0, bound 0,
            ' static 1. The row's text therefore sits between the two whitespace runs.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control10
            Return literal
        End Function

        Public Sub __DataBind__control10(sender As Object, e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Runs once per row while the template binds. Eval reads PaymentTypeID from the row's
            ' data item and IncomeType turns it into the shown value. That value is converted with
            ' the current culture and stored as the bound string.
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.IncomeType(Eval("PaymentTypeID")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control10()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim field As New TemplateField()
            ' The template is built once per data row by calling __BuildControl__control9 on that
            ' row's cell. Passing Nothing for the extract method makes the column display-only.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "Income Type"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            field.DataField = "CashierID"
            field.HeaderText = "Cashier ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Descr"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            field.DataField = "ReceiptNo"
            field.HeaderText = "Receipt No"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control16
            Return literal
        End Function

        Public Sub __DataBind__control16(sender As Object, e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Same per-row binding as the income type column, except the row's TermID goes through
            ' TermName.
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.TermName(Eval("TermID")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control16()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "Term"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(__ctrl As DataControlFieldCollection)
            ' The order of the Add calls is the left-to-right column order: Print, Payment Date,
            ' Amount, Income Type, Cashier ID, Descr, Receipt No, Term.
            Dim printField As CommandField = __BuildControl__control5()
            __ctrl.Add(printField)
            Dim dateField As BoundField = __BuildControl__control6()
            __ctrl.Add(dateField)
            Dim amountField As BoundField = __BuildControl__control7()
            __ctrl.Add(amountField)
            Dim incomeTypeField As TemplateField = __BuildControl__control8()
            __ctrl.Add(incomeTypeField)
            Dim cashierField As BoundField = __BuildControl__control11()
            __ctrl.Add(cashierField)
            Dim descrField As BoundField = __BuildControl__control12()
            __ctrl.Add(descrField)
            Dim receiptField As BoundField = __BuildControl__control13()
            __ctrl.Add(receiptField)
            Dim termField As TemplateField = __BuildControl__control14()
            __ctrl.Add(termField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Only the eight fields added below appear, even when the bound objects carry more
            ' properties.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(7) As String
            keyNames(0) = "PaymentID"
            keyNames(1) = "ReceiptNo"
            keyNames(2) = "Descr"
            keyNames(3) = "PaymentTypeID"
            keyNames(4) = "TermID"
            keyNames(5) = "CashierID"
            keyNames(6) = "PaymentDate"
            keyNames(7) = "Amount"
            ' The grid keeps these eight values for every row, so on a postback the base page can
            ' read a selected row through DataKeys without querying again. Binding a source that
            ' lacks any of these names makes DataBind throw.
            ctrl.DataKeyNames = keyNames
            ctrl.AllowPaging = True
            ' Twenty rows per page, so 45 records give page indexes 0 to 2 and the last page shows
            ' 5 rows. The page only changes once grd_PageIndexChanging sets the new index and
            ' rebinds.
            ctrl.PageSize = 20
            __BuildControl__control4(ctrl.Columns)
            AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
            AddHandler ctrl.SelectedIndexChanging, AddressOf grd_SelectedIndexChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Literal HTML fragments wrap each control in turn, and the call order is the render
            ' order of the form table. Moving a control means moving its call and the literals
            ' around it together.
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
            Dim rangeValidator As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(rangeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       </td>" & vbCrLf & "                 </tr>                   " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Payment For </td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentTypeList As DropDownList = __BuildControldopPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            Dim paymentTypeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(paymentTypeRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Description:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim descriptionBox As TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(descriptionBox)
            ' The text box is followed directly by "</tr>", so this row's cell closes only where
            ' the browser ends it.
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                 </tr>      " & vbCrLf & "                 " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim beginDateLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim datePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbpPaymentDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(dateRequired)
            ' The date error label follows the required validator directly, so any message set by
            ' the base page appears just after the validator's "*".
            Dim dateErrorLabel As Label = __BuildControllblDateError()
            parser.AddParsedSubObject(dateErrorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "                </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML. It sends the browser to ../default.aspx without posting back,
            ' so no validator or server handler runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='../default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid is added last, so the payment list renders below the form.
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As myfund_oincome_default_aspx)
            ' After the postbacks from the dropdown, the date picker, Submit and paging, the
            ' browser returns to the scroll position it had before.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' Setting the master page during FrameworkInitialize is early enough for the framework
            ' to apply it. The content names used below must match placeholder IDs in
            ' iFund.master.
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            ' Runs before any content is built, so a culture it sets is already in effect for the
            ' CurrentCulture conversions in the grid templates.
            Me.InitializeCulture()
            ' These templates are only registered here. The master page builds headContent and
            ' mainContent later by calling the two builder methods.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, then the tree is built, then the dependencies
            ' are attached. Request validation is switched on last, before any handler reads form
            ' values.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request's form, query string and cookie collections for validation. A
            ' value that looks like markup then throws when it is first read, including from the
            ' amount and description boxes.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1790802613
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

' Builds the control tree for a page where a user looks up a student by ID or a receipt by number,
' then picks a school year and term to list that student's payments in a paged grid whose rows
' each carry a Print button. Construction records the page path and, once per application domain,
' the files the page depends on; FrameworkInitialize then builds the tree under the master page's
' "mainContent" placeholder. Three validation groups keep the three actions apart: "Find" for the
' student ID, "FindReceipt" for the receipt number and "Validator" for the year and term lists.
' Button clicks, the year list's change, grid paging and grid row selection are each handed to a
' handler named in the builders below. The details panel, which holds the grid, and the error
' panel both start hidden.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Runs the page at the path set in the constructor on top of the myFinance_Students_ReprintReceipt
''' base, which declares the control fields and event handlers that the builders fill and wire;
''' IRequiresSessionState lets the page read and write session state.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope>
Public Class myfinance_students_reprintreceipt_aspx
    Inherits Global.myFinance_Students_ReprintReceipt
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance; set once the first constructor has filled the dependency list, so
    ''' later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Left as Nothing by the constructor, then handed to SetStringResourcePointer in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths, built once and attached to each new page instance
    ''' in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode>
    Public Sub New()
        ' Set on every instance, before the shared setup, so each page knows the virtual path it
        ' serves.
        MyBase.AppRelativeVirtualPath = "~/myFinance/Students/ReprintReceipt.aspx"
        ' The flag is only set after the dependency list is stored, so each instance created
        ' before that point builds the list again.
        If Not __initialized Then
            __stringResource = Nothing
            ' Upper bound 3 gives four slots: the page, its master page and the two code-behind
            ' files.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Students/ReprintReceipt.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Students/ReprintReceipt.aspx.cs"
            ' Wrapped once here and reused by every later instance through the shared field.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Applied on every construction, not only the first, and sets the request timeout in
        ' seconds for the server this instance runs on.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllblError() As Label
        Dim ctrl As New Label()
        lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ' With view state off, text set in one request is not carried to the next postback, so an
        ' old error does not reappear unless the code sets it again.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlpnlError() As Panel
        Dim ctrl As New Panel()
        pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ' Hidden at start, so the error markup is not rendered until a handler turns the panel on.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' Static markup before the label; together with the closing literal after it, the label
        ' ends up inside the list item of the error block.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As Label = __BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Re-print Student Fees Payments Receipt"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ' Starts empty so nothing shows in the header row until the code-behind writes a message.
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtStudentID() As TextBox
        Dim ctrl As New TextBox()
        txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ' Group "Find" matches btnFind only, so leaving the receipt number empty does not stop a
        ' student lookup.
        ctrl.ValidationGroup = "Find"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlbtnFind() As Button
        Dim ctrl As New Button()
        btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Display"
        ctrl.ValidationGroup = "Find"
        ctrl.CssClass = "button"
        ctrl.Width = New Unit(63.0, UnitType.Pixel)
        ' The handler is wired here in code, so removing it from the base class breaks this
        ' builder.
        AddHandler ctrl.Click, AddressOf btnFind_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtReceiptNo() As TextBox
        Dim ctrl As New TextBox()
        txtReceiptNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtReceiptNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "txtReceiptNo"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "FindReceipt"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlbtnFindReceipt() As Button
        Dim ctrl As New Button()
        btnFindReceipt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFindReceipt"
        ctrl.Text = "Find"
        ctrl.ValidationGroup = "FindReceipt"
        ctrl.CssClass = "button"
        ctrl.Width = New Unit(63.0, UnitType.Pixel)
        AddHandler ctrl.Click, AddressOf btnFindReceipt_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllblPSchInfo() As Label
        Dim ctrl As New Label()
        lblPSchInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPSchInfo"
        ctrl.Text = "Student Payment Details"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtName() As TextBox
        ' Read-only, so the student name is shown for confirmation and is not meant to be edited
        ' on the page.
        Dim ctrl As New TextBox()
        txtName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ctrl.ReadOnly = True
        ctrl.Width = New Unit(238.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllbTitle() As Label
        Dim ctrl As New Label()
        lbTitle = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "School Year:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlSchYearBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlSchYearItems(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControlSchYearBlankItem()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControldopSchYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopSchYear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSchYear"
        ' Keeps the "-" placeholder when years are bound; without it, binding would clear the list
        ' and the required check could never fail on a blank choice.
        ctrl.AppendDataBoundItems = True
        ' Choosing a year posts back at once to dopSchYear_SelectedIndexChanged.
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        __BuildControlSchYearItems(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopSchYear"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllblProg() As Label
        Dim ctrl As New Label()
        lblProg = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblProg"
        ctrl.Text = "Term Name:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlTermBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlTermItems(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControlTermBlankItem()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControldopTerm() As DropDownList
        Dim ctrl As New DropDownList()
        dopTerm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        __BuildControlTermItems(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlbtnGetFees() As Button
        Dim ctrl As New Button()
        btnGetFees = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetFees"
        ctrl.Text = "Get Payments"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf btnGetFees_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPrintField() As CommandField
        Dim field As New CommandField()
        field.ButtonType = ButtonType.Button
        field.SelectText = "Print"
        field.ShowCancelButton = False
        field.ShowSelectButton = True
        field.ControlStyle.CssClass = "button"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRowNumberLiteral() As DataBoundLiteralControl
        ' Two static strings and one bound string, rendered static 0, bound 0, static 1, so the
        ' row number sits between two whitespace runs.
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                   ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindRowNumberLiteral
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the row number when its grid row is data-bound.
    ''' </summary>
    Public Sub __DataBindRowNumberLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        ' The binding container is the grid row, which exposes DataItemIndex, the item's position
        ' in the bound data.
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        ' Shows a 1-based number: DataItemIndex 0 becomes "1". Because the index counts from the
        ' start of the data, with the default page size of 10 the first row of page two shows
        ' "11".
        literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, CType(CultureInfo.CurrentCulture, IFormatProvider)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlRowNumberTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlRowNumberLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRowNumberField() As TemplateField
        Dim field As New TemplateField()
        ' No extraction method is given, so this template yields no values back for two-way
        ' binding.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlRowNumberTemplate), Nothing)
        field.HeaderText = "No"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlReceiptNoField() As BoundField
        Dim field As New BoundField()
        field.DataField = "ReceiptNo"
        field.HeaderText = "Receipt No"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPaymentTypeField() As BoundField
        Dim field As New BoundField()
        field.DataField = "PaymentType"
        field.HeaderText = "Payment Type"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlAmountField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Amount"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPaymentDateField() As BoundField
        Dim field As New BoundField()
        field.DataField = "PaymentDate"
        ' Header text keeps the field name without a space, unlike the other headers.
        field.HeaderText = "PaymentDate"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPaymentAsField() As BoundField
        Dim field As New BoundField()
        field.DataField = "PaymentAs"
        field.HeaderText = "Payment As"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlPayeeField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Payee"
        field.HeaderText = "Payed By"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlCashierField() As BoundField
        Dim field As New BoundField()
        field.DataField = "CashierID"
        field.HeaderText = "Cashier"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlGridColumns(ByVal __ctrl As DataControlFieldCollection)
        Dim printField As CommandField = __BuildControlPrintField()
        __ctrl.Add(printField)
        Dim rowNumberField As TemplateField = __BuildControlRowNumberField()
        __ctrl.Add(rowNumberField)
        Dim receiptNoField As BoundField = __BuildControlReceiptNoField()
        __ctrl.Add(receiptNoField)
        Dim paymentTypeField As BoundField = __BuildControlPaymentTypeField()
        __ctrl.Add(paymentTypeField)
        Dim amountField As BoundField = __BuildControlAmountField()
        __ctrl.Add(amountField)
        Dim paymentDateField As BoundField = __BuildControlPaymentDateField()
        __ctrl.Add(paymentDateField)
        Dim paymentAsField As BoundField = __BuildControlPaymentAsField()
        __ctrl.Add(paymentAsField)
        Dim payeeField As BoundField = __BuildControlPayeeField()
        __ctrl.Add(payeeField)
        Dim cashierField As BoundField = __BuildControlCashierField()
        __ctrl.Add(cashierField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ctrl.AutoGenerateColumns = False
        Dim grid As GridView = ctrl
        ' Upper bound 10 gives eleven key names.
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
        ' Each key is stored per row, so the selection handler can read values such as Balance,
        ' BankID and PaymentVoucher that have no visible column.
        grid.DataKeyNames = keyNames
        ' No DataSourceID is set, so moving between pages depends on grd_PageIndexChanging setting
        ' the page index and binding the data again.
        ctrl.AllowPaging = True
        __BuildControlGridColumns(ctrl.Columns)
        AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
        ' Print clicks come through this event, so the handler can read the selected row's keys
        ' before the selection is applied.
        AddHandler ctrl.SelectedIndexChanging, AddressOf grd_SelectedIndexChanging
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlpnlDisplay() As Panel
        Dim ctrl As New Panel()
        pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ' Hidden at start; the year, term and grid inside only render after code shows the panel.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
        Dim infoLabel As Label = __BuildControllblPSchInfo()
        parser.AddParsedSubObject(infoLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim nameBox As TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
        Dim titleLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim yearList As DropDownList = __BuildControldopSchYear()
        parser.AddParsedSubObject(yearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim yearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim termLabel As Label = __BuildControllblProg()
        parser.AddParsedSubObject(termLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
        Dim termList As DropDownList = __BuildControldopTerm()
        parser.AddParsedSubObject(termList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(termValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                <td></td>" & vbCrLf & "                <td>"))
        Dim getFeesButton As Button = __BuildControlbtnGetFees()
        parser.AddParsedSubObject(getFeesButton)
        ' Closes the details table; the grid follows outside it but still inside the panel, so
        ' hiding the panel hides the grid too.
        parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & "                </tr>                " & vbCrLf & "                 </tbody>  " & vbCrLf & "                                             " & vbCrLf & "  </table>              " & vbCrLf & "  "))
        Dim paymentsGrid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(paymentsGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & " "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Loads the script file that defines popSecondaryLarge, the function the Search link calls
        ' below.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        Dim hiddenId As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim errorPanel As Panel = __BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th>" & vbCrLf & "                    </tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </thead>" & vbCrLf & "            " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim studentIdBox As TextBox = __BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        Dim studentIdValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(studentIdValidator)
        ' Search link opens a lookup window through the script function; it posts nothing back
        ' itself.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">" & vbCrLf & "    Search</a>" & vbCrLf))
        Dim findButton As Button = __BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>    " & vbCrLf & "<tr>" & vbCrLf & "<td>Receipt No</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim receiptNoBox As TextBox = __BuildControltxtReceiptNo()
        parser.AddParsedSubObject(receiptNoBox)
        Dim receiptNoValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(receiptNoValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        Dim findReceiptButton As Button = __BuildControlbtnFindReceipt()
        parser.AddParsedSubObject(findReceiptButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr><td colspan=""2""></td></tr>" & vbCrLf & "</table>" & vbCrLf))
        Dim displayPanel As Panel = __BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        ' Appends the page's last static markup, read from the string resource by offset and
        ' length instead of written inline.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(135682, 283, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_reprintreceipt_aspx)
        ' Keeps the scroll position across postbacks, which matters here because the year list
        ' posts back on every change.
        __ctrl.MaintainScrollPositionOnPostBack = True
        ' Set before the content template is added, since the content only renders inside this
        ' master page.
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        __ctrl.Title = "Untitled Page"
        ' Runs the culture setup before the row-number binding formats numbers with the current
        ' culture.
        Me.InitializeCulture()
        ' The template runs __BuildControlContent1 when the master page instantiates its
        ' "mainContent" placeholder.
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace is added at top level; a page that uses a master page has no other
        ' markup outside its content.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before the tree is built, because __BuildControlContent1 reads its last
        ' literal from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so suspect markup in form, query string or cookie values
        ' raises an error when those collections are read.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -358049162
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

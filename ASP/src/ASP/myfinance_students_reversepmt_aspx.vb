' Builds the control tree for a page that reverses student fee payments: the user looks up a
' student by ID or a receipt by number, and a hidden panel then holds the student's name, year and
' term lists and a paged grid of payments, each row with a reverse link guarded by a confirm box.
' The class extends myFinance_Students_ReversePmt, which supplies the control fields and the event
' handlers wired here. Each __BuildControl method creates one control, stores it in its inherited
' field, and the builder that contains it adds it in markup order, so render order follows call
' order. FrameworkInitialize drives the build, and the whole content goes into the master page's
' mainContent placeholder.
Option Strict On
Option Explicit On

Namespace ASP
''' <summary>
''' Page handler class; through IRequiresSessionState each request gets read-write session access,
''' and all controls and handlers it wires come from the inherited base page.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_students_reversepmt_aspx
    Inherits myFinance_Students_ReversePmt
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' False until the first instance is constructed; that instance fills the two caches below and
    ''' every later instance reuses them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Set to Nothing in the constructor and handed to SetStringResourcePointer in
    ''' FrameworkInitialize, before the tree that reads literal text from it is built.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the files this page depends on, built once per type and added to each
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Matches dependencies(0) below, so the page and its first dependency name the same file.
        Me.AppRelativeVirtualPath = "~/myFinance/Students/ReversePmt.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' A VB upper bound of 3 gives four slots, one for each path assigned below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Students/ReversePmt.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Students/ReversePmt.aspx.cs"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Sits outside the one-time block, so every instance sets this limit, in seconds, for its
        ' own request.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        ' Storing the new control in the inherited field is what lets the base page's handlers
        ' read and change it on later steps of the request.
        Me.hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ' With view state off, an error text shows only on the response that set it and is gone
        ' after the next postback unless set again.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
        Dim ctrl As New System.Web.UI.WebControls.Panel()
        Me.pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ' Starts hidden, so neither the error list nor its label renders until Visible is set to
        ' True.
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Markup before the label opens the message list; the markup added after the label closes
        ' it, so the two literals must stay paired around the label.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Reverse Student Fees Payment"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Please note: That only payments for current term can be reversed"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' This validator and btnFind share the Find group, so clicking Display checks only that
        ' the student ID box is filled, not the receipt box.
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Find"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The asterisk is what shows beside the box when empty; ErrorMessage would appear only in
        ' a validation summary.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        Me.btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Display"
        ctrl.ValidationGroup = "Find"
        ctrl.CssClass = "button"
        ctrl.Width = New System.Web.UI.WebControls.Unit(63.0, System.Web.UI.WebControls.UnitType.Pixel)
        ' The Find group is validated before Click is raised, but Click still fires when it fails,
        ' so the handler has to check Page.IsValid itself.
        AddHandler ctrl.Click, AddressOf Me.btnFind_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtReceiptNo() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.txtReceiptNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtReceiptNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "txtReceiptNo"
        ctrl.ErrorMessage = "Required"
        ' Only this validator is in FindReceipt, so an empty student ID doesn't block a receipt
        ' lookup, and an empty receipt box doesn't block Display.
        ctrl.ValidationGroup = "FindReceipt"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFindReceipt() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        Me.btnFindReceipt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFindReceipt"
        ctrl.Text = "Find"
        ctrl.ValidationGroup = "FindReceipt"
        ctrl.CssClass = "button"
        ctrl.Width = New System.Web.UI.WebControls.Unit(63.0, System.Web.UI.WebControls.UnitType.Pixel)
        AddHandler ctrl.Click, AddressOf Me.btnFindReceipt_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPSchInfo() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblPSchInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPSchInfo"
        ctrl.Text = "Student Payment Details"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.txtName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ' Because it is ReadOnly, any value the browser posts for this box is ignored, so its text
        ' comes only from code and view state.
        ctrl.ReadOnly = True
        ctrl.Width = New System.Web.UI.WebControls.Unit(238.0, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lbTitle = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "School Year:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopSchYear() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        Me.dopSchYear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSchYear"
        ' AutoPostBack posts as soon as the selected year changes, which raises
        ' dopSchYear_SelectedIndexChanged wired below.
        ctrl.AutoPostBack = True
        ' Rows bound to this list must supply an AcademicYear field for the shown text and a
        ' YearID field for the value.
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
        ' Starts disabled, so the year can't be picked until code sets Enabled to True.
        ctrl.Enabled = False
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopSchYear_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopSchYear"
        ctrl.ErrorMessage = "Required"
        ' The year and term validators share the Validator group with btnGetFees, so Get Payments
        ' needs both lists to hold a non-empty selected value.
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblProg() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblProg = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblProg"
        ctrl.Text = "Term Name:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopTerm() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        Me.dopTerm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ' Bound rows must supply TermName and TermID.
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
        ' Unlike the year list it has no AutoPostBack, so a term change is only sent when Get
        ' Payments is clicked.
        ctrl.Enabled = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnGetFees() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        Me.btnGetFees = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetFees"
        ctrl.Text = "Get Payments"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf Me.btnGetFees_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.LinkButton
        ' Built anew for each grid row by the Reverse column's template, so it has no page field;
        ' each row is its own naming container, which keeps the repeated lbtnDelete ID unique.
        Dim ctrl As New System.Web.UI.WebControls.LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' If the user cancels the dialog, confirm returns false and the click posts nothing back.
        ctrl.OnClientClick = "return confirm('Sure you want to reverse this payment? This cannot be undone!')"
        ' The Delete command name makes the GridView raise RowDeleting, handled by
        ' grd_RowDeleting, with the clicked row's index in its arguments.
        ctrl.CommandName = "Delete"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                         <img src=""/velveRia/images/delete.ico"" alt=""Release"" />" & vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control5()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        ' The template builder calls __BuildControl__control4 once per data row; with no extract
        ' method passed, no values are read back from the template.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "Reverse"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.DataBoundLiteralControl
        ' Two static strings and one bound slot, rendered as static 0, bound value, static 1.
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                   ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        ' The number is filled in when the row data-binds, not when the control is built.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control8
        Return ctrl
    End Function

    ''' <summary>
    ''' Shows a one-based row number: DataItemIndex counts across the whole data source, so with the
    ''' default PageSize of 10 the first row of page 2 has index 10 and shows 11.
    ''' </summary>
    Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
        ' The binding container is the grid row, which implements IDataItemContainer; the
        ' DirectCast would throw if this control sat in any other kind of container.
        Dim container As System.Web.UI.IDataItemContainer = DirectCast(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
        Dim rowNumber As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control8()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(rowNumber)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7), Nothing)
        field.HeaderText = "No"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        ' Each BoundField renders its named field from the row's data as text, so the bound data
        ' must expose ReceiptNo and the other field names used below.
        field.DataField = "ReceiptNo"
        field.HeaderText = "Receipt No"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "PaymentType"
        field.HeaderText = "Payment Type"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Amount"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "PaymentDate"
        field.HeaderText = "PaymentDate"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "PaymentAs"
        field.HeaderText = "Payment As"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "Payee"
        field.HeaderText = "Payed By"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "CashierID"
        field.HeaderText = "Cashier"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim reverseField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(reverseField)
        Dim numberField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control6()
        __ctrl.Add(numberField)
        Dim receiptField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control9()
        __ctrl.Add(receiptField)
        Dim typeField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control10()
        __ctrl.Add(typeField)
        Dim amountField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control11()
        __ctrl.Add(amountField)
        Dim dateField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control12()
        __ctrl.Add(dateField)
        Dim paymentAsField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control13()
        __ctrl.Add(paymentAsField)
        Dim payeeField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control14()
        __ctrl.Add(payeeField)
        Dim cashierField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control15()
        __ctrl.Add(cashierField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
        Dim ctrl As New System.Web.UI.WebControls.GridView()
        Me.grd = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' Only the nine columns added below are shown, not one per field in the data.
        ctrl.AutoGenerateColumns = False
        ' An upper bound of 8 gives nine key names; TermID and Balance have no column but are
        ' still kept for each row in DataKeys, so handlers can read them for the row being deleted
        ' or selected.
        Dim keyNames(8) As String
        keyNames(0) = "TermID"
        keyNames(1) = "ReceiptNo"
        keyNames(2) = "PaymentType"
        keyNames(3) = "Amount"
        keyNames(4) = "PaymentDate"
        keyNames(5) = "PaymentAs"
        keyNames(6) = "Payee"
        keyNames(7) = "CashierID"
        keyNames(8) = "Balance"
        ctrl.DataKeyNames = keyNames
        ' With paging on and no data source control, PageIndexChanging must be handled or the grid
        ' throws, so the handler wired below has to set PageIndex and rebind.
        ctrl.AllowPaging = True
        ' Fills the grid's Columns collection in the order the builder adds them.
        Me.__BuildControl__control2(ctrl.Columns)
        AddHandler ctrl.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
        AddHandler ctrl.SelectedIndexChanging, AddressOf Me.grd_SelectedIndexChanging
        AddHandler ctrl.RowDeleting, AddressOf Me.grd_RowDeleting
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
        Dim ctrl As New System.Web.UI.WebControls.Panel()
        Me.pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ' Starts hidden, so the name box, both lists, the Get Payments button and the grid stay
        ' off the page together until Visible is set to True.
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' Markup around each control below lays out a two-column table; each literal closes what
        ' the one before it opened.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
        Dim infoLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblPSchInfo()
        parser.AddParsedSubObject(infoLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim nameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
        Dim yearLabel As System.Web.UI.WebControls.Label = Me.__BuildControllbTitle()
        parser.AddParsedSubObject(yearLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim yearList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldopSchYear()
        parser.AddParsedSubObject(yearList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim yearValidator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim termLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblProg()
        parser.AddParsedSubObject(termLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
        Dim termList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldopTerm()
        parser.AddParsedSubObject(termList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim termValidator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(termValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                <td></td>" & vbCrLf & "                <td>"))
        Dim getFeesButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnGetFees()
        parser.AddParsedSubObject(getFeesButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" </td>" & vbCrLf & "                </tr>                " & vbCrLf & "                 </tbody>  " & vbCrLf & "                                             " & vbCrLf & "  </table>              " & vbCrLf & "  "))
        ' Added after the closing table tag, so the grid renders beneath the form table but still
        ' inside this hidden panel.
        Dim paymentsGrid As System.Web.UI.WebControls.GridView = Me.__BuildControlgrd()
        parser.AddParsedSubObject(paymentsGrid)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "   " & vbCrLf & " "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        Dim idField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        Dim errorPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As System.Web.UI.WebControls.Label = Me.__BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th>" & vbCrLf & "                    </tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </thead>" & vbCrLf & "            " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim studentIdBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        Dim studentIdValidator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(studentIdValidator)
        ' The Search link runs a script call rather than posting back, so it raises no server
        ' event here.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">" & vbCrLf & "    Search</a>" & vbCrLf))
        Dim findButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>   " & vbCrLf & "<tr>" & vbCrLf & "<td>Receipt No</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim receiptBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtReceiptNo()
        parser.AddParsedSubObject(receiptBox)
        Dim receiptValidator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(receiptValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        Dim findReceiptButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnFindReceipt()
        parser.AddParsedSubObject(findReceiptButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr> " & vbCrLf & "<tr><td colspan=""2""></td></tr>" & vbCrLf & "</table>" & vbCrLf))
        Dim displayPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        ' The trailing markup is read from the page's string resource by offset and length instead
        ' of an inline string, which is why the resource pointer is set before this tree is built.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(135965, 283, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_reversepmt_aspx)
        ' Keeps the browser's scroll position across postbacks, including the ones the year list
        ' triggers.
        __ctrl.MaintainScrollPositionOnPostBack = True
        ' The master page must hold a ContentPlaceHolder named mainContent for the content
        ' template added below.
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The template is registered here but built later, when the master page instantiates it
        ' into that placeholder.
        Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' With a master page set, only whitespace may sit outside the content region, so this
        ' top-level literal holds nothing but line breaks.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Order matters: base setup first, then the string resource pointer, which the
        ' resource-based literal in the content reads, then the tree, then the dependencies.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so form, query string and cookie values are checked when
        ' those collections are first read and unsafe-looking input makes the request fail.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Constant for the type, not per instance; the framework uses this value when checking
        ' posted view state.
        Return 532755761
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Hands the request to the base page, which runs the page life cycle: init, load, postback
        ' events and render.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

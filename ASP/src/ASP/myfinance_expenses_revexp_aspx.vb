' Builds the expense-reversal page at runtime and places it inside the Finance.master master page.
' FrameworkInitialize points the page at a shared string resource and then registers two content
' templates. The head template creates a hidden field. The main template creates an expense-type
' dropdown with a required validator, a Load button, a client-side Cancel button and a paged grid
' of expenses. Each builder stores its control in a field inherited from myFinance_Expenses_RevExp
' and wires events to handlers there. The first instance fills the shared fields once, and later
' instances reuse them.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfinance_expenses_revexp_aspx
        Inherits myFinance_Expenses_RevExp
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True once the first instance has filled the two shared fields below, so later
        ''' constructors skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page text read once through ReadStringResource. FrameworkInitialize hands it
        ''' to each instance, and the resource-based literal controls take their content from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list of the page's source files, which FrameworkInitialize adds to
        ''' each instance's dependencies.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myFinance/Expenses/RevExp.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' An upper bound of 3 gives four slots: the page, the master page and the two code
                ' files, all registered as dependencies of the page.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Expenses/RevExp.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Expenses/RevExp.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the one-time block, so each instance sets the
            ' server script timeout to this value.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Stores the control in the inherited field so the code-behind can read hdnID. Unlike
            ' most builders here, it applies no stylesheet skin.
            Me.hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hidden As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' This placeholder entry has an empty value, and reqExp's InitialValue is also empty,
            ' so leaving it selected fails validation.
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldopExpenseType() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            Me.dopExpenseType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopExpenseType"
            ' Keeps the '-Choose-' item added below when the list is later data-bound, with bound
            ' rows appended after it. Without this, binding would replace the item.
            ctrl.AppendDataBoundItems = True
            ' Bound rows must expose ExpenseType for the display text and ExpenseTypeID for the
            ' value.
            ctrl.DataTextField = "ExpenseType"
            ctrl.DataValueField = "ExpenseTypeID"
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlreqExp() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            Me.reqExp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqExp"
            ' Refers to the dropdown by its ID string, so the two controls must share a naming
            ' container, as they do in the mainContent template.
            ctrl.ControlToValidate = "dopExpenseType"
            ctrl.ErrorMessage = "Required"
            ' Shares group val with btnLoad, so Load triggers this check, while postbacks from
            ' controls outside the group do not.
            ctrl.ValidationGroup = "val"
            ctrl.InitialValue = ""
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The asterisk becomes the validator's inline text shown on failure, in place of
            ' ErrorMessage.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnLoad() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnLoad = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnLoad"
            ctrl.Text = "Load"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "val"
            ' The click is handled by btnLoad_Click, inherited from the base class, which
            ' presumably loads the grid for the chosen expense type.
            AddHandler ctrl.Click, AddressOf Me.btnLoad_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "ExpenseDate"
            field.HeaderText = "Expense Date"
            ' Renders the abbreviated day name, day number with a dot, full month name and
            ' four-digit year in parentheses. The space after the colon puts a leading space
            ' before each value.
            field.DataFormatString = "{0: ddd, d. MMMM (yyyy)}"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' Amount has no format string, so values appear in their default string form.
            field.DataField = "Amount"
            field.HeaderText = "Amount"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "CashierID"
            field.HeaderText = "Cashier ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Descr"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "InvoiceNo"
            field.HeaderText = "InvoiceNo"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' The same ID is reused in every row, but each GridViewRow is its own naming
            ' container, so the rendered IDs stay distinct.
            ctrl.ID = "lbtnDelete"
            ' confirm returns false when the user cancels, so the handler returns false and no
            ' postback is sent.
            ctrl.OnClientClick = "return confirm('Sure you want to reverse this? Details will be logged!')"
            ' CommandName Delete makes the grid raise RowDeleting for the clicked row, and that
            ' event is wired to grd_Reverse.
            ctrl.CommandName = "Delete"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     Reverse" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control12()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' The template calls __BuildControl__control11 once for each data row, so every row
            ' gets its own Reverse link.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
            field.HeaderText = "Reverse"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            ' The columns are added in display order: date, amount, cashier, description, invoice,
            ' then the Reverse link column.
            Dim dateField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control5()
            __ctrl.Add(dateField)
            Dim amountField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control6()
            __ctrl.Add(amountField)
            Dim cashierField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control7()
            __ctrl.Add(cashierField)
            Dim descrField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control8()
            __ctrl.Add(descrField)
            Dim invoiceField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control9()
            __ctrl.Add(invoiceField)
            Dim reverseField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control10()
            __ctrl.Add(reverseField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            Me.grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Only the six columns added through __BuildControl__control4 are shown, and other
            ' fields of the bound rows are not rendered.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(1) As String
            keyNames(0) = "ExpenseID"
            keyNames(1) = "TermID"
            ' Each row keeps ExpenseID and TermID in DataKeys, so grd_Reverse can identify the
            ' clicked record by both values.
            ctrl.DataKeyNames = keyNames
            ctrl.AllowPaging = True
            ' With paging on, 20 rows fit on a page, so a source of 45 rows gives pages of 20, 20
            ' and 5.
            ctrl.PageSize = 20
            Me.__BuildControl__control4(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf Me.grd_Reverse
            ' Page changes raise PageIndexChanging. Without a data source control the grid cannot
            ' page itself, so this handler must set the new index.
            AddHandler ctrl.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Emits the leading block of page text from the shared string resource set in
            ' FrameworkInitialize, rather than from a string held in code.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51540, 393, True))
            Dim expenseType As System.Web.UI.WebControls.DropDownList = Me.__BuildControldopExpenseType()
            parser.AddParsedSubObject(expenseType)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                      "))
            Dim validator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlreqExp()
            parser.AddParsedSubObject(validator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim loadButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            ' Cancel is a plain HTML button: it navigates to Default.aspx on the client, with no
            ' postback and no validation.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input id=""btCancel"" type=""button"" value=""Cancel"" class=""button"" onclick=""self.location='Default.aspx'"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "    <br />" & vbCrLf & "    "))
            Dim grid As System.Web.UI.WebControls.GridView = Me.__BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_expenses_revexp_aspx)
            ' The master page path is set during FrameworkInitialize, early enough for the master
            ' to be applied to this page.
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' These names must match ContentPlaceHolder IDs in the master. The builder methods run
            ' when the templates are instantiated into those placeholders, not at this point.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization comes first, and the string resource pointer is set before the
            ' tree is built, so resource-based literals can read from it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation: form, query and cookie values are checked when read,
            ' and a rejected value raises HttpRequestValidationException.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2113728440
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Delegates to the base class, which runs the page life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

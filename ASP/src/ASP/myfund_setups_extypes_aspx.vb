' Assembles the expense-type setup page on top of myFund_Setups_ExTypes. FrameworkInitialize calls
' __BuildControlTree, which binds the page to the iFund master and registers two content
' templates. Their builder methods create the hidden ID field, the heading labels, the required
' expense-type text box, the Save button and a paged grid. Each __BuildControl function creates
' one control, stores it in the matching base-class field such as txtType or grd, and wires its
' events to handlers on the base class. The string resource and file dependencies are shared: the
' first constructor fills them and every later instance reuses them.
Namespace ASP

    ''' <summary>
    ''' Derives from the code-behind class, so the fields and handlers assigned below (hdnID,
    ''' btnSave_Click, grd_Delete and the rest) resolve to that class's members.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfund_setups_extypes_aspx
        Inherits myFund_Setups_ExTypes

        ''' <summary>
        ''' Guards the one-time setup in New; because the three fields are Shared, that setup
        ''' happens once per application domain rather than once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the result of ReadStringResource; FrameworkInitialize passes it to
        ''' SetStringResourcePointer for each instance.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four paths listed in New; FrameworkInitialize adds it to each page
        ''' instance's dependencies.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' Set on every instance, not only the first, because it is an instance property.
            MyBase.AppRelativeVirtualPath = "~/myFund/Setups/ExTypes.aspx"
            ' Later constructions skip this block once __initialized is True and go straight to
            ' the timeout assignment.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Upper bound 3 gives four slots, one per file: the page markup, the master, and
                ' the two code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Setups/ExTypes.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.vb"
                dependencies(3) = "~/myFund/Setups/ExTypes.aspx.vb"
                ' Stores the wrapped object so FrameworkInitialize can hand it straight to
                ' AddWrappedFileDependencies.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, so the flag turns True only after both shared values have been
                ' assigned.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is assigned on every construction, outside the
            ' one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Creates the hidden field and assigns it to the inherited hdnID field before returning,
        ''' so code-behind methods can reach it once the head content exists.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim hidden As New System.Web.UI.WebControls.HiddenField()
            hdnID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnID"
            Return hidden
        End Function

        ''' <summary>
        ''' Template method for the headContent region: it fills the given container with
        ''' whitespace, then the hidden field, then a line break, and they render in that order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hidden As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Heading label; like every builder here, it stores the instance in the page field first
        ''' and applies the stylesheet skin before it sets ID and text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lbTable = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "Fund Expense Types Setup"
            Return label
        End Function

        ''' <summary>
        ''' Note telling the user which columns are required; the asterisk it mentions comes from
        ''' the validator's content.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            label.Text = "Columns marked (*) are Required"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lbTitle = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTitle"
            label.Text = "Expense Type:"
            Return label
        End Function

        ''' <summary>
        ''' Text box for the expense-type name, fixed at 200 pixels; its ID txtType must match the
        ''' validator's ControlToValidate string exactly.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtType() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtType = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtType"
            textBox.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return textBox
        End Function

        ''' <summary>
        ''' Tied to txtType by its ID string and placed in group Validator, the same group as
        ''' btnSave, so pressing Save checks that the box is not empty. The literal * added as its
        ''' content is the text shown beside the box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim validator As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ErrorMessage = "RequiredFieldValidator"
            validator.ControlToValidate = "txtType"
            validator.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = validator
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Save button in the Validator group; its Click event goes to btnSave_Click on the base
        ''' class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.Text = "Save"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            AddHandler button.Click, AddressOf Me.btnSave_Click
            Return button
        End Function

        ''' <summary>
        ''' The two bound columns display ExpenseTypeID and ExpenseType from the grid's data source,
        ''' which must expose columns with those exact names or binding fails.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "ExpenseTypeID"
            field.HeaderText = "ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "ExpenseType"
            field.HeaderText = "Expense Type"
            Return field
        End Function

        ''' <summary>
        ''' Edit link with three static pieces and two bound slots, which render interleaved as
        ''' static0, bound0, static1, bound1, static2. For SchoolID 7 and ExpenseTypeID 12 the
        ''' anchor becomes ExTypes.aspx?sID=7&amp;ID=12 around the pencil image.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As System.Web.UI.DataBoundLiteralControl
            Dim literal As New System.Web.UI.DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                <a href=""ExTypes.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control7
            Return literal
        End Function

        ''' <summary>
        ''' DataBinding handler for each row's edit link: Eval reads the current row's SchoolID and
        ''' ExpenseTypeID, converts them to text with the current culture, and fills slots 0 and 1.
        ''' </summary>
        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("ExpenseTypeID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item-template body for the edit column; it adds only the bound literal, so each cell
        ''' holds just the link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' CompiledBindableTemplateBuilder calls __BuildControl__control6 once per row to build the
        ''' cell; Nothing means no two-way value extraction is supplied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            Return field
        End Function

        ''' <summary>
        ''' Per-row delete link. OnClientClick returns the confirm result, so choosing Cancel stops
        ''' the postback. CommandName Delete makes the GridView raise RowDeleting, which is handled
        ''' by grd_Delete.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.LinkButton
            Dim link As New System.Web.UI.WebControls.LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "lbtnDelete"
            link.OnClientClick = "return confirm('Sure you want to delete this?')"
            link.CommandName = "Delete"
            Dim parser As System.Web.UI.IParserAccessor = link
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return link
        End Function

        ''' <summary>
        ''' Delete-column template body: the link wrapped in whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim link As System.Web.UI.WebControls.LinkButton = __BuildControl__control10()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Adds the four columns in display order: ID, Expense Type, edit link, Delete. Reordering
        ''' these calls reorders the grid's columns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim idField As System.Web.UI.WebControls.BoundField = __BuildControl__control3()
            __ctrl.Add(idField)
            Dim typeField As System.Web.UI.WebControls.BoundField = __BuildControl__control4()
            __ctrl.Add(typeField)
            Dim editField As System.Web.UI.WebControls.TemplateField = __BuildControl__control5()
            __ctrl.Add(editField)
            Dim deleteField As System.Web.UI.WebControls.TemplateField = __BuildControl__control8()
            __ctrl.Add(deleteField)
        End Sub

        ''' <summary>
        ''' With AutoGenerateColumns off, only the four columns above appear. DataKeyNames holds
        ''' ExpenseTypeID, so DataKeys gives that value for any row. PageSize 25 splits 60 rows into
        ''' pages of 25, 25 and 10. Page changes go to grd_PageIndexChanging, and the grid moves
        ''' only if that handler applies the new index and rebinds.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ExpenseTypeID"
            grid.DataKeyNames = keyNames
            grid.AllowPaging = True
            grid.PageSize = 25
            __BuildControl__control2(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf Me.grd_Delete
            AddHandler grid.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
            Return grid
        End Function

        ''' <summary>
        ''' Builds the mainContent region: an HTML table with the heading, the required-fields note,
        ''' the labelled text box and its validator, then Save and Cancel, and finally the grid
        ''' below. Literal strings and control calls alternate, so the rendered markup follows the
        ''' order of these calls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim typeBox As System.Web.UI.WebControls.TextBox = __BuildControltxtType()
            parser.AddParsedSubObject(typeBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim validator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(validator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML rather than a server control, so it leaves for default.aspx
            ' without a postback or validation.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As System.Web.UI.WebControls.GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and title before the content templates are registered; the names
        ''' headContent and mainContent must match ContentPlaceHolder IDs in iFund.master.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_extypes_aspx)
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' These literals are only whitespace outside the content regions.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The steps run in a fixed order: base initialization first, then the string resource
        ''' pointer before any control is built, then the control tree and the file dependencies.
        ''' Request input validation is enabled last, so it applies to later reads of form and query
        ''' values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a constant, so every instance of this class reports the same type hash.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 453907563
        End Function

        ''' <summary>
        ''' Only forwards the request to the base page pipeline.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

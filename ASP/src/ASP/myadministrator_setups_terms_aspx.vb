' Builds the terms administration page. The page has an entry form with a school-year drop-down, a
' term name, beginning and ending date pickers, a sort index, a current-term Yes/No choice and a
' Save button, and below it a grid that lists terms with edit links and delete buttons. The
' constructor does one-time shared setup of the string resource and file dependencies.
' FrameworkInitialize then builds the tree: it sets the master page and registers a content
' template for "mainContent", and that template creates every control in document order,
' interleaved with literal table markup. Event handlers, and the fields that receive each control,
' come from the inherited base class.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_terms_aspx
        Inherits Global.myAdministrator_Setups_Terms
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page, so the resource read and the dependency list in
        ''' the constructor run only for the first instance; later instances reuse the cached
        ''' values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource from ReadStringResource; FrameworkInitialize hands it
        ''' back through SetStringResourcePointer on every request.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list built once in the constructor and attached to each
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the page's app-relative path, fills the shared resource and dependency caches on
        ''' first use, and raises the script timeout for every instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The virtual path is set before the shared setup because ReadStringResource and
            ' GetWrappedFileDependencies work relative to this page.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Terms.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' In Visual Basic, New String(3) gives an upper bound of 3, so the array has four
                ' slots, filled with indexes 0 to 3 below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myAdministrator/Setups/Terms.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/Terms.aspx.cs"
                ' ASP.NET watches these four files, the page markup, the master page and their two
                ' code files, and rebuilds the page when any of them changes.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, after both caches are filled, so the next instance skips this block.
                __initialized = True
            End If
            ' Runs for every instance, not only the first. Server.ScriptTimeout is measured in
            ' seconds, so this allows very long-running requests.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Creates the hidden field and stores it in the inherited hdnID field so the page's own
        ''' code can read or write it across postbacks. No skin is applied to it, unlike the visible
        ''' controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Each label builder follows the same steps: create, assign to the inherited field, set
        ''' TemplateControl to this page, apply the theme's stylesheet skin, set the ID and fixed
        ''' text. The ID is what other markup and FindControl calls match on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Terms Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "School Year:"
            Return ctrl
        End Function

        ''' <summary>
        ''' The placeholder item has an empty value. An empty value is what RequiredFieldValidator3
        ''' treats as "nothing chosen", so leaving "-" selected fails validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildSchoolYearBlankItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Only the placeholder is added here; the real years arrive later when the list is data
        ''' bound.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildSchoolYearItems(ByVal items As System.Web.UI.WebControls.ListItemCollection)
            Dim item As System.Web.UI.WebControls.ListItem = BuildSchoolYearBlankItem()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' Builds the school-year drop-down. It keeps the "-" item, binds AcademicYear as text and
        ''' YearID as value, and posts back when the selection changes.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopSchYear() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
            dopSchYear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchYear"
            ' Without AppendDataBoundItems, data binding would clear the Items collection and drop
            ' the "-" placeholder that the validator depends on.
            ctrl.AppendDataBoundItems = True
            ' AutoPostBack makes a change of year submit the form at once, which raises
            ' SelectedIndexChanged on the server.
            ctrl.AutoPostBack = True
            ' The bound data source must expose columns or properties named AcademicYear and
            ' YearID, or binding fails at run time.
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ctrl.Width = New System.Web.UI.WebControls.Unit(250.0, System.Web.UI.WebControls.UnitType.Pixel)
            BuildSchoolYearItems(ctrl.Items)
            ' The handler is inherited from the base class; it runs on the postback that
            ' AutoPostBack triggers.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Requires a school year. The same pattern is used for the other three validators: a "*"
        ''' literal is shown beside the control and the message "Required" is given, all in the
        ''' "Validator" group.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ' ControlToValidate is matched by ID string within the same naming container, so
            ' renaming dopSchYear without updating this breaks validation at run time.
            ctrl.ControlToValidate = "dopSchYear"
            ctrl.ErrorMessage = "Required"
            ' The group name must equal btnSave's ValidationGroup. Only validators in this group
            ' run when Save is clicked.
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The "*" literal becomes the validator's inner content, so it is what appears next to
            ' the field when validation fails, instead of ErrorMessage.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblProg() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblProg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblProg"
            ctrl.Text = "Term Name:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTerm() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            txtTerm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTerm"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' Points at txtTerm by ID, so the term name cannot be left blank when Save is clicked.
            ctrl.ControlToValidate = "txtTerm"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblBeginDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Beginning Date:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Date picker for the term's start. Its Control members are reached through DirectCast
        ''' because those members are set through the base Control type.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbdpBeginningDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As BasicFrame.WebControls.BasicDatePicker = New BasicFrame.WebControls.BasicDatePicker()
            bdpBeginningDate = ctrl
            DirectCast(ctrl, System.Web.UI.Control).TemplateControl = Me
            DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, System.Web.UI.Control).ID = "bdpBeginningDate"
            ' .NET format string: abbreviated day name, day without leading zero, a literal
            ' period, full month name, and the four-digit year in parentheses. Names follow the
            ' current culture.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' Validates the beginning-date picker by ID, so an empty start date blocks Save.
            ctrl.ControlToValidate = "bdpBeginningDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbEndDate() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lbEndDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbEndDate"
            ctrl.Text = "Ending Date:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Same as the beginning-date picker, except that it also fixes the first day of the week.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbdpEndingDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As BasicFrame.WebControls.BasicDatePicker = New BasicFrame.WebControls.BasicDatePicker()
            bdpEndingDate = ctrl
            DirectCast(ctrl, System.Web.UI.Control).TemplateControl = Me
            DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, System.Web.UI.Control).ID = "bdpEndingDate"
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            ' Only this picker sets FirstDayOfWeek; the beginning picker keeps its default.
            ctrl.FirstDayOfWeek = System.Web.UI.WebControls.FirstDayOfWeek.Sunday
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As System.Web.UI.WebControls.RequiredFieldValidator = New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' Validates the ending-date picker by ID, so an empty end date blocks Save.
            ctrl.ControlToValidate = "bdpEndingDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblSortInd() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lblSortInd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblSortInd"
            ctrl.Text = "Sort Index:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Sort index box, 40 pixels wide. No validator is attached, so an empty or non-numeric
        ''' value reaches the save handler as typed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSIndex() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            txtSIndex = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSIndex"
            ctrl.Width = New System.Web.UI.WebControls.Unit(40.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbCurr() As System.Web.UI.WebControls.Label
            Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
            lbCurr = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbCurr"
            ctrl.Text = "Current Term?:"
            Return ctrl
        End Function

        ''' <summary>
        ''' The values are the strings "true" and "false", not Boolean values; code reading
        ''' radCurrent.SelectedValue gets one of these two strings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildCurrentYesItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        ''' <summary>
        ''' Marked Selected, so a fresh form defaults the current-term choice to No.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildCurrentNoItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Text = "No"
            item.Value = "false"
            item.Selected = True
            Return item
        End Function

        ''' <summary>
        ''' Adds Yes first, then No, which fixes their left-to-right order in the horizontal list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildCurrentItems(ByVal items As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = BuildCurrentYesItem()
            items.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = BuildCurrentNoItem()
            items.Add(noItem)
        End Sub

        ''' <summary>
        ''' Radio list for the current-term flag. It is laid out horizontally and filled with the
        ''' two fixed items.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradCurrent() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            radCurrent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radCurrent"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            BuildCurrentItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' The Save button belongs to the "Validator" group, so clicking it runs the four
        ''' required-field validators before btnSave_Click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            ' If client-side validation is off or bypassed, the handler still runs; it can check
            ' Page.IsValid to see the group's result.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Plain bound column that shows the TermName field as text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildTermColumn() As System.Web.UI.WebControls.BoundField
            Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
            field.DataField = "TermName"
            field.HeaderText = "Term"
            Return field
        End Function

        ''' <summary>
        ''' The numbers (2, 1) mean two static strings and one data-bound string, rendered in the
        ''' order static 0, bound 0, static 1. The bound value therefore sits between the two
        ''' whitespace strings.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildAcademicYearLiteral() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        ")
            literal.SetStaticString(1, vbCrLf & "                    ")
            ' The handler fills the bound slot each time the row binds, so every grid row gets its
            ' own value.
            AddHandler literal.DataBinding, AddressOf __DataBind__control11
            Return literal
        End Function

        ''' <summary>
        ''' Fills the academic-year cell. It evaluates YearID for the current row and passes it
        ''' through FieldNames.SchYear, then converts the result to text with the current culture.
        ''' </summary>
        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.IDataItemContainer = DirectCast(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Eval reads from the row being bound. If the row has no YearID field, the binding
            ' throws at run time.
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.SchYear(Eval("YearID")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Called once per grid row to create that row's academic-year literal. Every row needs its
        ''' own instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildAcademicYearTemplate(ByVal container As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = BuildAcademicYearLiteral()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildAcademicYearColumn() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            ' Passing Nothing as the extractor gives one-way display only; nothing is read back
            ' from these cells on update.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildAcademicYearTemplate), Nothing)
            field.HeaderText = "Academic Year"
            Return field
        End Function

        ''' <summary>
        ''' Same (2, 1) layout as the academic-year literal; the bound slot holds the formatted
        ''' start date.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildStartDateLiteral() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        ")
            literal.SetStaticString(1, vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        ''' <summary>
        ''' Formats BeginningDate through FieldNames.getDate, then converts the result to a
        ''' culture-specific string.
        ''' </summary>
        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.IDataItemContainer = DirectCast(target.BindingContainer, System.Web.UI.IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.getDate(Eval("BeginningDate")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildStartDateTemplate(ByVal container As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = BuildStartDateLiteral()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildStartDateColumn() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildStartDateTemplate), Nothing)
            field.HeaderText = "Start Date"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEndDateLiteral() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        ")
            literal.SetStaticString(1, vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control17
            Return literal
        End Function

        ''' <summary>
        ''' Formats EndingDate through FieldNames.getDate, the same path the start date takes.
        ''' </summary>
        Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.IDataItemContainer = DirectCast(target.BindingContainer, System.Web.UI.IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.getDate(Eval("EndingDate")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildEndDateTemplate(ByVal container As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = BuildEndDateLiteral()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEndDateColumn() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildEndDateTemplate), Nothing)
            field.HeaderText = "End Date"
            Return field
        End Function

        ''' <summary>
        ''' Plain bound column that shows the SortIndex field as stored.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildSortIndexColumn() As System.Web.UI.WebControls.BoundField
            Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
            field.DataField = "SortIndex"
            field.HeaderText = "Sort Index"
            Return field
        End Function

        ''' <summary>
        ''' Same (2, 1) layout; the bound slot holds the current-term text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildCurrentTermLiteral() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        ")
            literal.SetStaticString(1, vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control21
            Return literal
        End Function

        ''' <summary>
        ''' Passes IsCurrent through FieldNames.getYesNo and shows the returned value as text in the
        ''' row.
        ''' </summary>
        Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.IDataItemContainer = DirectCast(target.BindingContainer, System.Web.UI.IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.getYesNo(Eval("IsCurrent")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildCurrentTermTemplate(ByVal container As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = BuildCurrentTermLiteral()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildCurrentTermColumn() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildCurrentTermTemplate), Nothing)
            field.HeaderText = "Current Term"
            Return field
        End Function

        ''' <summary>
        ''' Edit link literal with layout (3, 2): three static strings around two bound strings,
        ''' rendered as static 0, YearID, static 1, TermID, static 2. For YearID 3 and TermID 7 it
        ''' renders href="Terms.aspx?yID=3&amp;ID=7" wrapped around the pencil image.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEditLiteral() As System.Web.UI.DataBoundLiteralControl
            Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""Terms.aspx?yID=")
            literal.SetStaticString(1, "&ID=")
            ' Closes the href quote and the anchor around the pencil icon. The image path is
            ' site-root absolute, so it does not depend on the page's folder.
            literal.SetStaticString(2, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                  ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control24
            Return literal
        End Function

        ''' <summary>
        ''' Fills both slots of the edit link. Slot 0 must be the year and slot 1 the term, matching
        ''' the yID and ID query keys in the static strings around them.
        ''' </summary>
        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.IDataItemContainer = DirectCast(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' The values are written into the href as-is, with no URL encoding, so the link is
            ' only well formed when YearID and TermID are plain values such as integers.
            target.SetDataBoundString(0, System.Convert.ToString(Eval("YearID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Eval("TermID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildEditTemplate(ByVal container As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = BuildEditLiteral()
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildEditColumn() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildEditTemplate), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' Delete button for one grid row. The same ID is repeated in each row, which is allowed
        ''' because each row is its own naming container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDeleteButton() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' If the browser confirm is cancelled, false is returned and the postback never
            ' starts. Accepting it lets the normal submit proceed.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The "Delete" command name makes the GridView raise RowDeleting for the row that
            ' holds this button. No server Click handler is needed.
            ctrl.CommandName = "Delete"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The delete icon is added as the link's content, so the image is the clickable area.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                         <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Each row's delete cell is whitespace, the delete link button, then whitespace. The
        ''' button is built fresh for every row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildDeleteTemplate(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = BuildDeleteButton()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildDeleteColumn() As System.Web.UI.WebControls.TemplateField
            Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf BuildDeleteTemplate), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Adds eight columns in this fixed order: term, academic year, start date, end date, sort
        ''' index, current term, edit, delete. Reordering these calls changes the column positions
        ''' in the rendered grid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildGridColumns(ByVal columns As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim termColumn As System.Web.UI.WebControls.BoundField = BuildTermColumn()
            columns.Add(termColumn)
            Dim academicYearColumn As System.Web.UI.WebControls.TemplateField = BuildAcademicYearColumn()
            columns.Add(academicYearColumn)
            Dim startDateColumn As System.Web.UI.WebControls.TemplateField = BuildStartDateColumn()
            columns.Add(startDateColumn)
            Dim endDateColumn As System.Web.UI.WebControls.TemplateField = BuildEndDateColumn()
            columns.Add(endDateColumn)
            Dim sortIndexColumn As System.Web.UI.WebControls.BoundField = BuildSortIndexColumn()
            columns.Add(sortIndexColumn)
            Dim currentTermColumn As System.Web.UI.WebControls.TemplateField = BuildCurrentTermColumn()
            columns.Add(currentTermColumn)
            Dim editColumn As System.Web.UI.WebControls.TemplateField = BuildEditColumn()
            columns.Add(editColumn)
            Dim deleteColumn As System.Web.UI.WebControls.TemplateField = BuildDeleteColumn()
            columns.Add(deleteColumn)
        End Sub

        ''' <summary>
        ''' Builds the term grid. It uses only the explicit columns, keys rows by TermID, and wires
        ''' the delete and row-created handlers from the base class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim ctrl As System.Web.UI.WebControls.GridView = New System.Web.UI.WebControls.GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With auto generation off, only the eight columns from BuildGridColumns appear,
            ' whatever fields the data source has.
            ctrl.AutoGenerateColumns = False
            Dim grid As System.Web.UI.WebControls.GridView = ctrl
            ' New String(0) has an upper bound of 0, so the array has one slot, holding TermID.
            Dim keyNames As String() = New String(0) {}
            keyNames(0) = "TermID"
            ' Setting TermID as the data key lets the RowDeleting handler get the term's ID for
            ' the clicked row without a visible column. The data source must therefore have a
            ' TermID field.
            grid.DataKeyNames = keyNames
            BuildGridColumns(ctrl.Columns)
            ' Raised by the "Delete" command from each row's link button, after the client-side
            ' confirm was accepted.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            ' Runs as each row, header and footer included, is created, before any data binding of
            ' that row.
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "mainContent" placeholder: hidden field, then the form table, then a spacer
        ''' paragraph, then the grid. Controls are added in document order, because their order in
        ''' the parent's control collection decides both render order and the order in which they
        ''' join the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim hiddenId As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            ' The form is a table with class "adminlist": a two-column header row for the title
            ' and the required-columns note, then one label/input row per field in the body.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            ' The drop-down is added before its validator; the validator finds it by ID among its
            ' siblings.
            Dim schoolYearList As System.Web.UI.WebControls.DropDownList = __BuildControldopSchYear()
            parser.AddParsedSubObject(schoolYearList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim schoolYearValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(schoolYearValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim termNameLabel As System.Web.UI.WebControls.Label = __BuildControllblProg()
            parser.AddParsedSubObject(termNameLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim termBox As System.Web.UI.WebControls.TextBox = __BuildControltxtTerm()
            parser.AddParsedSubObject(termBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim termValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim beginDateLabel As System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim beginDatePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControlbdpBeginningDate()
            parser.AddParsedSubObject(beginDatePicker)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim beginDateValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(beginDateValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim endDateLabel As System.Web.UI.WebControls.Label = __BuildControllbEndDate()
            parser.AddParsedSubObject(endDateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim endDatePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControlbdpEndingDate()
            parser.AddParsedSubObject(endDatePicker)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim endDateValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(endDateValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim sortIndexLabel As System.Web.UI.WebControls.Label = __BuildControllblSortInd()
            parser.AddParsedSubObject(sortIndexLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim sortIndexBox As System.Web.UI.WebControls.TextBox = __BuildControltxtSIndex()
            parser.AddParsedSubObject(sortIndexBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim currentLabel As System.Web.UI.WebControls.Label = __BuildControllbCurr()
            parser.AddParsedSubObject(currentLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim currentList As System.Web.UI.WebControls.RadioButtonList = __BuildControlradCurrent()
            parser.AddParsedSubObject(currentList)
            ' Closes the body and opens a footer row spanning both columns, which holds the Save
            ' and Close buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "               </tr>" & vbCrLf & "            </tbody>" & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Close is a plain client-side button that goes to default.aspx without posting back,
            ' so it skips validation and saves nothing.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input type=""button"" value=""Close"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid is built last, outside the form table, so it renders after the form.
            Dim termsGrid As System.Web.UI.WebControls.GridView = __BuildControlgrd()
            parser.AddParsedSubObject(termsGrid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and title, runs culture setup, and registers the content template.
        ''' The master page must be set this early, before PreInit ends, or ASP.NET rejects the
        ''' change.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myadministrator_setups_terms_aspx)
            ' The master page must contain a ContentPlaceHolder with ID "mainContent" to match the
            ' AddContentTemplate call below.
            page.MasterPageFile = "~/myAdministrator/iAdmin.master"
            page.Title = "Administrator: Terms"
            ' InitializeCulture runs before any control is created, so culture-dependent values
            ' such as the date formats use the request's culture.
            Me.InitializeCulture()
            ' The template is only registered here; __BuildControlContent1 runs later, when the
            ' master page instantiates its content placeholder.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = page
            ' Adds the whitespace that lies outside the content region to the page itself.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Per-request setup. It runs the base initialization, points the page at the cached string
        ''' resource, builds the control tree, attaches the cached file dependencies and turns on
        ''' request validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come after base initialization and before the tree is built, because literal
            ' content may be drawn from this resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Uses the dependency list cached by the first instance; every instance shares that
            ' same object.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on lazy request validation: form, query string and cookie values are checked
            ' when first read, and input that looks like markup raises an exception at that point.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that ASP.NET uses to identify this page type when it checks view
        ''' state. Changing it invalidates view state posted from pages rendered with the earlier
        ''' value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2053729643
        End Function

        ''' <summary>
        ''' Satisfies IHttpHandler by passing the request straight to the base Page's full
        ''' processing lifecycle.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

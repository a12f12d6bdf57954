' Builds the control tree for the fees setup page: a form with three required dropdown lists
' (school year, term, class), an "Add New" button, a Cancel link, and a grid of existing fee
' setups with an edit link and a delete button on each row. FrameworkInitialize calls the base
' initialization, sets the string resource pointer, then calls __BuildControlTree, which picks the
' master page and registers __BuildControlContent1 as the template for its "mainContent"
' placeholder. __BuildControlContent1 calls each control factory in page order and places the
' returned control between fixed HTML fragments. Each factory stores its control in the inherited
' field of the same name and wires events to handlers in the base class. The constructor fills the
' shared fields only once, and each later instance reads them.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities

Namespace ASP
    ''' <summary>
    ''' Page class for Fees.aspx. It inherits the code-behind class and builds the whole control
    ''' tree, so the code-behind fields point at the controls created here.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_fees_aspx
        Inherits myAdministrator_Setups_Fees
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These shared fields serve every instance. Only the first constructed page fills them,
        ''' and later instances reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer with offset 0 in FrameworkInitialize. The constructor
        ''' assigns it only on the first construction.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths. FrameworkInitialize adds it to
        ''' every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, so each page object carries its
            ' own virtual path even when the shared fields are already filled.
            Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/Fees.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' A VB upper bound of 3 gives four entries. If one of these files changes, the
                ' page is rebuilt.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/Fees.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/Fees.aspx.cs"
                ' GetWrappedFileDependencies turns the path array into the object that
                ' AddWrappedFileDependencies takes later. Only that wrapped object is kept.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set last in the block, after both shared fields have been assigned.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30,000,000 s is about 347 days.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Same pattern as the other factories: create the control, store it in the base-class
        ''' field, tie it to this page, set its ID, then return it to __BuildControlContent1. Unlike
        ''' the labels, this factory makes no ApplyStyleSheetSkin call.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Assigning the field first lets code-behind handlers reach the control by name.
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ' The ID string is what FindControl and ControlToValidate use, so it must stay equal
            ' to the field name the code-behind expects.
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Heading label placed in the table's first header row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The theme skin is applied before the properties below are set, so these values win
            ' over the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "View Fees Setups"
            Return ctrl
        End Function

        ''' <summary>
        ''' Label in the second header row, right under the heading.
        ''' </summary>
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

        ''' <summary>
        ''' Caption shown in the first body row, beside the school year list.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim ctrl As New Label()
            lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "School Year:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder item with an empty value. RequiredFieldValidator treats an empty value as
        ''' missing, so leaving "-" selected fails validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Puts the placeholder in as item 0 before any data binding, so bound years follow it and
        ''' it stays the default selection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopSchYear() As DropDownList
            Dim ctrl As New DropDownList()
            dopSchYear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' ControlToValidate on RequiredFieldValidator3 refers to this ID string.
            ctrl.ID = "dopSchYear"
            ' Keeps the "-" item when the year list is bound. Binding again without clearing
            ' appends the rows a second time.
            ctrl.AppendDataBoundItems = True
            ' Each change posts back so dopSchYear_SelectedIndexChanged runs at once.
            ctrl.AutoPostBack = True
            ' Bound rows must expose AcademicYear and YearID.
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ' Each factory sets its own width. This list and dopTerm both use 100 px.
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            __BuildControl__control2(ctrl.Items)
            ' The handler lives in the base class. It runs on the postback that the AutoPostBack
            ' change starts, after page load.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Validator placed right after dopSchYear in the same table cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ' The validator finds its target by this ID string at run time. If dopSchYear is
            ' renamed without updating it, the page throws when it validates.
            ctrl.ControlToValidate = "dopSchYear"
            ctrl.ErrorMessage = "Required"
            ' These validators fire only for controls whose ValidationGroup is "Validator".
            ctrl.ValidationGroup = "Validator"
            ' A validator is a Label, and a Label turns a lone parsed LiteralControl into its
            ' Text. Adding the literal therefore sets the validator's display text.
            Dim parser As IParserAccessor = ctrl
            ' The "*" is shown beside the list. "Required" is the text a validation summary would
            ' show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblProg() As Label
            Dim ctrl As New Label()
            lblProg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblProg"
            ctrl.Text = "Term Name:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Gives dopTerm its own placeholder item with an empty value, built by a separate factory,
        ''' so no ListItem object is shared between lists.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopTerm() As DropDownList
            Dim ctrl As New DropDownList()
            dopTerm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopTerm"
            ' Same as dopSchYear: the placeholder stays at index 0 and bound terms are appended
            ' after it.
            ctrl.AppendDataBoundItems = True
            ctrl.AutoPostBack = True
            ' Bound rows must expose TermName and TermID.
            ctrl.DataTextField = "TermName"
            ctrl.DataValueField = "TermID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            __BuildControl__control4(ctrl.Items)
            ' Each change posts back at once and runs dopTerm_SelectedIndexChanged in the base
            ' class.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopTerm_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' Fails while the "-" placeholder is selected, because its value is empty.
            ctrl.ControlToValidate = "dopTerm"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim ctrl As New Label()
            lblBeginDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds the empty-valued placeholder to dopClass, the same way the other two lists get
        ''' theirs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control7()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ctrl.AppendDataBoundItems = True
            ctrl.AutoPostBack = True
            ' Bound rows must expose ClassName and ClassID. This list is 250 px wide against 100
            ' px for the other two.
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            __BuildControl__control6(ctrl.Items)
            ' Runs dopClass_SelectedIndexChanged on the postback started by the AutoPostBack
            ' change.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' Tied to dopClass by ID string, the same rule as the other two validators.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Save button in the form's last row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Add New"
            ctrl.CssClass = "button"
            ' A click validates only the "Validator" group, which is the three
            ' RequiredFieldValidators above. The dropdown postbacks do not validate, since
            ' CausesValidation is false by default for a DropDownList. If validation fails in the
            ' browser, the postback does not happen.
            ctrl.ValidationGroup = "Validator"
            ' The handler is btnSave_Click in the base class.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Each DataField must match a property of the rows bound to grd.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "AcademicYear"
            field.HeaderText = "Academic Year"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "TermName"
            field.HeaderText = "Term"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            field.DataField = "ClassName"
            field.HeaderText = "Class"
            Return field
        End Function

        ''' <summary>
        ''' No formatting is set, so a Boolean Boarding value shows as its default text, such as
        ''' "True".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "Boarding"
            field.HeaderText = "Boarding?"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            ' No DataFormatString is set, so the total is shown in the value's default text form,
            ' with no currency or decimal formatting.
            field.DataField = "TotalBill"
            field.HeaderText = "Total Bills"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            ' Four fixed strings alternate with three bound values: TermID, ClassID, Boarding. For
            ' example, T1, C1 and True give
            ' SetFees.aspx?Mode=Edit&TermID=T1&ClassID=C1&Boarding=True.
            Dim literal As New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            ' Slot 0 begins with a line break and indentation, then opens the anchor and its query
            ' string up to "TermID=". The three bound values fill the gaps after slots 0, 1 and 2.
            literal.SetStaticString(0, vbCrLf & "                    <a href=""SetFees.aspx?Mode=Edit&TermID=")
            literal.SetStaticString(1, "&ClassID=")
            literal.SetStaticString(2, "&Boarding=")
            ' Slot 3 closes the href attribute, adds the pencil image, and closes the anchor.
            literal.SetStaticString(3, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                  ")
            ' The bound slots are filled only when the row binds. Until then, only the four fixed
            ' strings exist.
            AddHandler literal.DataBinding, AddressOf __DataBind__control16
            Return literal
        End Function

        ''' <summary>
        ''' Eval reads the current row. Each value is turned into text with the current culture and
        ''' placed between the fixed strings in slot order 0, 1, 2.
        ''' </summary>
        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The sender is the edit-link literal of the row being bound.
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Eval reads from the row currently being bound. A Nothing or DBNull value becomes an
            ' empty string, so a missing TermID gives "TermID=&ClassID=…".
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("TermID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("ClassID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(MyBase.Eval("Boarding"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Called once for each data row's Edit cell. It adds one edit-link literal to that cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control16()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            ' The template builds one edit link per data row by calling __BuildControl__control15.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' Builds one delete button per row. It is not stored in a page field, because a separate
        ''' copy exists in every row. The row acts as naming container, so the repeated ID
        ''' "lbtnDelete" stays unique in the rendered page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' If the user cancels the confirm box, the click returns false and no postback
            ' happens.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The "Delete" command makes the GridView raise RowDeleting, which is handled by
            ' grd_Delete.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills one Delete cell: whitespace, the delete button, then whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim deleteButton As LinkButton = __BuildControl__control19()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        ''' <summary>
        ''' Delete column. Its template calls __BuildControl__control18 for each data row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' The final column indexes are 0 year, 1 term, 2 class, 3 boarding, 4 total, 5 edit, 6
        ''' delete. Any code that reads cells by index depends on this order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As DataControlFieldCollection)
            ' Columns appear left to right in the order they are added here.
            Dim yearColumn As BoundField = __BuildControl__control9()
            __ctrl.Add(yearColumn)
            Dim termColumn As BoundField = __BuildControl__control10()
            __ctrl.Add(termColumn)
            Dim classColumn As BoundField = __BuildControl__control11()
            __ctrl.Add(classColumn)
            Dim boardingColumn As BoundField = __BuildControl__control12()
            __ctrl.Add(boardingColumn)
            Dim totalColumn As BoundField = __BuildControl__control13()
            __ctrl.Add(totalColumn)
            Dim editField As TemplateField = __BuildControl__control14()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control17()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            ' Grid of fee setups placed below the form table.
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Only the seven columns added below are shown. Fields of the bound rows are not shown
            ' automatically.
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            ' Three keys, so Values(0) is TermID, Values(1) is ClassID and Values(2) is Boarding.
            ' Together they identify one fee setup row.
            Dim keyNames(2) As String
            keyNames(0) = "TermID"
            keyNames(1) = "ClassID"
            keyNames(2) = "Boarding"
            ' The grid keeps the key values for each row across postbacks, so when a delete button
            ' is clicked, that row's three keys reach the RowDeleting handler. Every key name must
            ' exist on the bound rows, or binding throws.
            grid.DataKeyNames = keyNames
            ' Fills the grid's Columns collection before any binding, in the fixed column order.
            __BuildControl__control8(ctrl.Columns)
            ' Deleting goes to grd_Delete. RowCreated runs grd_OnRow for every row, including
            ' header and footer.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the master page instantiates the "mainContent" template. Children render in
        ''' the order they are added, so the HTML fragments and the controls must stay in this
        ''' sequence to keep the table markup well formed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hiddenField As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenField)
            ' The "adminlist" table opens here and closes in the literal after the Cancel button.
            ' Its header holds the two labels.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            ' Year row: caption cell, then the list and its validator in the second cell.
            Dim yearList As DropDownList = __BuildControldopSchYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim yearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(yearValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim termLabel As Label = __BuildControllblProg()
            parser.AddParsedSubObject(termLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
            ' Term row, same layout as the year row.
            Dim termList As DropDownList = __BuildControldopTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            ' Class row, same layout. Its validator is followed by the resource-based literal and
            ' then the save button.
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(classValidator)
            ' Takes 273 characters at offset 107662 from the string resource set in
            ' FrameworkInitialize. It must run after SetStringResourcePointer.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(107662, 273, True))
            Dim saveButton As Button = __BuildControlbtnSave()
            ' The save button follows the resource literal, inside the same cell as the Cancel
            ' button.
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button. It leaves for default.aspx without a postback, so no
            ' validation or server event runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid is added after the closing table tag and the empty paragraph, so it sits
            ' outside the form table.
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets page-level properties, then registers the content template. The template's controls
        ''' are not created here but later, when the master page instantiates the template into
        ''' "mainContent".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_fees_aspx)
            ' The master page must have a ContentPlaceHolder named "mainContent" for the template
            ' below.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            ' Keeps the scroll position after the dropdown postbacks.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The title is fixed here. Any change at run time would have to come from the base
            ' class.
            __ctrl.Title = "Untitled Page"
            ' Any InitializeCulture override in the base class runs here, early in
            ' FrameworkInitialize. The culture it sets then applies to later steps, such as the
            ' CurrentCulture conversions in __DataBind__control16.
            Me.InitializeCulture()
            ' The name "mainContent" must match the placeholder ID in iAdmin.master. If it does
            ' not, the page fails when the master page is applied.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            ' Outside the content template, a page with a master may hold only whitespace. This
            ' literal is just two line breaks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters: the string resource pointer must be set before the tree is built,
            ' because the literal at __BuildControlContent1 reads from it.
            MyBase.FrameworkInitialize()
            ' Offset 0 means resource-based literals count their offsets from the start of this
            ' resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Adds the four paths filled in by the first constructor to this request's
            ' dependencies.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Request validation is applied when form, query string and cookie values are read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1014037760
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The whole page life cycle runs inside this base call, including FrameworkInitialize
            ' and the event handlers wired above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree of the student bills page and wires its events to handlers in the
' inherited myFinance_Students_StudentBills class. FrameworkInitialize drives the build:
' __BuildControlTree sets the master page and registers __BuildControlContent1 for the mainContent
' region. That region holds a student-ID search row followed by the hidden pnlDisplay panel, which
' contains the bill details, the fees grid and the additional-items list. Each __BuildControl
' function creates one control, stores it in the matching inherited field, configures it and
' returns it to its parent, so the order of AddParsedSubObject calls fixes the render order. Three
' validation groups, "Find", "Validator" and "ListValidator", keep the Display, Get Fees and Add
' to list buttons from being blocked by each other's validators.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page type extends myFinance_Students_StudentBills, which declares the control fields
    ''' assigned below and the handlers wired with AddHandler. IRequiresSessionState gives each
    ''' request read-write session access.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_students_studentbills_aspx
        Inherits myFinance_Students_StudentBills
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared, so it is one flag for every instance of the page in the application domain. Only
        ''' the first constructed page builds the dependency list; later instances reuse
        ''' __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Set to Nothing in the constructor and passed to SetStringResourcePointer in
        ''' FrameworkInitialize. No shown code assigns it any other value.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped once from the four dependency paths, then registered with every page instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' The virtual path and ScriptTimeout are set on every instance. The shared dependency list
        ''' is filled only while __initialized is still False.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Students/StudentBills.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The array bound is 3, so there are four slots, 0 through 3, and all are filled
                ' below. Adding a dependency means raising the bound first.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Students/StudentBills.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Students/StudentBills.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after GetWrappedFileDependencies has returned. If that call
                ' throws, the flag stays False and the next constructed instance tries again.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so each request may run for 30,000,000
            ' seconds. It is assigned outside the one-time block, so it runs on every
            ' construction.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The hidden field's Value travels in the posted form, so whatever the server writes there
        ''' can be read back on the next postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim field As New HiddenField()
            hdnID = field
            field.TemplateControl = Me
            field.ID = "hdnID"
            Return field
        End Function

        ''' <summary>
        ''' With EnableViewState False, text assigned to lblError on one request is not restored on
        ''' the following postback. A message shows only in the response where it was set.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim label As New Label()
            lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' The panel starts hidden, so the error list and lblError render only after something sets
        ''' Visible True. The literals around the label place it inside the dl, dd and ul markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim panel As New Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            ' The literal opens the system-message block. The label added next sits inside the ul,
            ' and the literal after it closes the block.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim label As New Label()
            lbTable = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "Student Bills"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim label As New Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            label.Text = "You can add additional fees to a single student"
            Return label
        End Function

        ''' <summary>
        ''' Holds the student ID for the lookup. Only RequiredFieldValidator2, in group "Find",
        ''' checks it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim box As New TextBox()
            txtStudentID = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtStudentID"
            Return box
        End Function

        ''' <summary>
        ''' Belongs to group "Find", so it fires only for btnFind. The "*" literal is shown inline,
        ''' and ErrorMessage is what a validation summary would list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            validator.ControlToValidate = "txtStudentID"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Find"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' With ValidationGroup "Find", a click checks only the student-ID validator. The year,
        ''' term, class, item and amount validators do not block it. The click runs btnFind_Click in
        ''' the inherited class.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim button As New Button()
            btnFind = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnFind"
            button.Text = "Display"
            button.ValidationGroup = "Find"
            button.CssClass = "button"
            button.Width = New Unit(63.0, UnitType.Pixel)
            AddHandler button.Click, AddressOf btnFind_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As Label
            Dim label As New Label()
            lblPSchInfo = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblPSchInfo"
            label.Text = "Student Bill Details"
            Return label
        End Function

        ''' <summary>
        ''' A ReadOnly TextBox ignores posted edits and keeps its Text through view state, so only
        ''' server code changes the name shown.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim box As New TextBox()
            txtName = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtName"
            box.ReadOnly = True
            box.Width = New Unit(238.0, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim label As New Label()
            lbTitle = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTitle"
            label.Text = "School Year:"
            Return label
        End Function

        ''' <summary>
        ''' Creates the "-" placeholder for the year list. It carries no value and keeps the list
        ''' from opening on a real year.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(items As ListItemCollection)
            ' Runs before any data binding, so the placeholder is the first item.
            Dim item As ListItem = __BuildControl__control3()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' With AppendDataBoundItems True, bound rows (AcademicYear shown, YearID as value) go
        ''' after the "-" placeholder instead of replacing it. Binding again without clearing Items
        ''' adds the rows a second time. AutoPostBack posts the form as soon as the year changes and
        ''' raises dopSchYear_SelectedIndexChanged. The term and class lists do not post back this
        ''' way.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopSchYear() As DropDownList
            Dim list As New DropDownList()
            dopSchYear = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopSchYear"
            list.AppendDataBoundItems = True
            list.AutoPostBack = True
            list.DataTextField = "AcademicYear"
            list.DataValueField = "YearID"
            list.Width = New Unit(100.0, UnitType.Pixel)
            __BuildControl__control2(list.Items)
            AddHandler list.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
            Return list
        End Function

        ''' <summary>
        ''' Checks dopSchYear in group "Validator". The placeholder's Value matches the validator's
        ''' default InitialValue, so leaving "-" selected fails when btnGetFees is clicked.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator4 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator4"
            validator.ControlToValidate = "dopSchYear"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblProg() As Label
            Dim label As New Label()
            lblProg = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblProg"
            label.Text = "Term Name:"
            Return label
        End Function

        ''' <summary>
        ''' Same "-" placeholder as the year list, used here for dopTerm.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' No AutoPostBack, so a term choice reaches the server only with the next postback. Rows
        ''' bind as TermName and TermID after the placeholder, because AppendDataBoundItems is True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopTerm() As DropDownList
            Dim list As New DropDownList()
            dopTerm = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopTerm"
            list.AppendDataBoundItems = True
            list.DataTextField = "TermName"
            list.DataValueField = "TermID"
            list.Width = New Unit(100.0, UnitType.Pixel)
            __BuildControl__control4(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' Requires a real term in group "Validator". Only btnGetFees triggers it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ControlToValidate = "dopTerm"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim label As New Label()
            lblBeginDate = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblBeginDate"
            label.Text = "Class:"
            Return label
        End Function

        ''' <summary>
        ''' Placeholder for the class list, added before binding so it stays at index 0.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control7()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' Binds ClassName and ClassID after the placeholder and posts back only with another
        ''' control. It is wider than the other two lists.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim list As New DropDownList()
            dopClass = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopClass"
            list.AppendDataBoundItems = True
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            list.Width = New Unit(250.0, UnitType.Pixel)
            __BuildControl__control6(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' Third required check in group "Validator". A Get Fees click needs a year, a term and a
        ''' class chosen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator3 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel7() As Label
            Dim label As New Label()
            Label7 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label7"
            label.Text = "Boarding?:"
            Return label
        End Function

        ''' <summary>
        ''' The Yes and No items carry the strings "true" and "false" as values, not Boolean values.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        ''' <summary>
        ''' Marked Selected, so the list starts on "No" and SelectedValue is "false" until the user
        ''' changes it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            item.Selected = True
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(items As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control9()
            items.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control10()
            items.Add(noItem)
        End Sub

        ''' <summary>
        ''' Laid out horizontally. It has no validator, but it starts with "No" selected, so it
        ''' holds a value from the first render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlradBoarding() As RadioButtonList
            Dim list As New RadioButtonList()
            radBoarding = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "radBoarding"
            list.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control8(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' Group "Validator" runs the three required checks on year, term and class before
        ''' btnGetFees_Click is raised.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnGetFees() As Button
            Dim button As New Button()
            btnGetFees = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnGetFees"
            button.Text = "Get Fees"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            AddHandler button.Click, AddressOf btnGetFees_Click
            Return button
        End Function

        ''' <summary>
        ''' A DataBoundLiteralControl with two static strings and one bound slot renders static 0,
        ''' then bound 0, then static 1. The row number therefore sits between the two runs of
        ''' whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        ''' <summary>
        ''' DataItemIndex counts across the whole data source, not just the current page, so numbers
        ''' continue from page to page. With the default PageSize of 10, the first row of the second
        ''' page has DataItemIndex 10 and shows "11". BindingContainer is the row, which must
        ''' implement IDataItemContainer, or the DirectCast throws.
        ''' </summary>
        Public Sub __DataBind__control14(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The template calls this once per grid row, so each row gets its own numbering literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control14()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' No extract method is passed to CompiledBindableTemplateBuilder, so the "No" column adds
        ''' no values to two-way binding.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        ''' <summary>
        ''' The bound source must expose an ItemName field, or binding the row fails.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As BoundField
            Dim field As New BoundField()
            field.DataField = "ItemName"
            field.HeaderText = "Fees Item"
            Return field
        End Function

        ''' <summary>
        ''' Shows the Amount field as it comes from the source, with no format string applied.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As BoundField
            Dim field As New BoundField()
            field.DataField = "Amount"
            field.HeaderText = "Amount"
            Return field
        End Function

        ''' <summary>
        ''' Sets the column order: row number, fee item, amount.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(columns As DataControlFieldCollection)
            Dim numberField As TemplateField = __BuildControl__control12()
            columns.Add(numberField)
            Dim itemField As BoundField = __BuildControl__control15()
            columns.Add(itemField)
            Dim amountField As BoundField = __BuildControl__control16()
            columns.Add(amountField)
        End Sub

        ''' <summary>
        ''' AutoGenerateColumns False limits the grid to the three columns above. FeesItemID is a
        ''' data key, so each row's ID is available through DataKeys without being displayed, and
        ''' the source must contain that field. Paging runs without a data source control, so the
        ''' grid depends on grd_PageIndexChanging to move between pages.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            grid.AutoGenerateColumns = False
            Dim keys(0) As String
            keys(0) = "FeesItemID"
            grid.DataKeyNames = keys
            grid.AllowPaging = True
            __BuildControl__control11(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim label As New Label()
            Label1 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label1"
            label.Text = "Add Additional Items to Student Bill"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbClassCat() As Label
            Dim label As New Label()
            lbClassCat = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbClassCat"
            label.Text = "Item:"
            Return label
        End Function

        ''' <summary>
        ''' Free-text name of the extra item. It is checked only in group "ListValidator".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNewItem() As TextBox
            Dim box As New TextBox()
            txtNewItem = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtNewItem"
            box.Width = New Unit(200.0, UnitType.Pixel)
            Return box
        End Function

        ''' <summary>
        ''' Part of group "ListValidator", so only btnAdd enforces an item name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator5 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator5"
            validator.ControlToValidate = "txtNewItem"
            validator.ErrorMessage = "RequiredFieldValidator"
            validator.ValidationGroup = "ListValidator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim label As New Label()
            Label2 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label2"
            label.Text = "Amount:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAmount() As TextBox
            Dim box As New TextBox()
            txtAmount = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtAmount"
            box.Width = New Unit(81.0, UnitType.Pixel)
            Return box
        End Function

        ''' <summary>
        ''' Type Double makes the bounds and the input compare as numbers. "250.5" passes, while
        ''' "100001", "-1" and "abc" fail, the last because it cannot be converted. An empty box
        ''' passes a RangeValidator, which is why RequiredFieldValidator6 also checks txtAmount.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim validator As New RangeValidator()
            RangeValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RangeValidator1"
            validator.ErrorMessage = "RangeValidator"
            validator.ControlToValidate = "txtAmount"
            validator.MaximumValue = "100000"
            validator.MinimumValue = "0"
            validator.Type = ValidationDataType.Double
            validator.ValidationGroup = "ListValidator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Catches the empty amount that RangeValidator1 lets through. Together the two keep btnAdd
        ''' from posting without a number from 0 to 100000.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator6 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator6"
            validator.ControlToValidate = "txtAmount"
            validator.ErrorMessage = "RequiredFieldValidator"
            validator.ValidationGroup = "ListValidator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim label As New Label()
            Label4 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label4"
            label.Text = "Total Fees Amount:"
            label.Font.Bold = True
            Return label
        End Function

        ''' <summary>
        ''' Starts at "0" and is read-only. The server keeps the value it last set through view
        ''' state and ignores anything the browser posts.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTotalAmount() As TextBox
            Dim box As New TextBox()
            txtTotalAmount = box
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtTotalAmount"
            box.ReadOnly = True
            box.Width = New Unit(79.0, UnitType.Pixel)
            box.Font.Bold = True
            box.Text = "0"
            Return box
        End Function

        ''' <summary>
        ''' Group "ListValidator" checks the item and both amount validators before btnAdd_Click
        ''' runs. The search and fee-selection validators are not involved.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnAdd() As Button
            Dim button As New Button()
            btnAdd = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnAdd"
            button.Text = "Add to list"
            button.CssClass = "button"
            button.ValidationGroup = "ListValidator"
            AddHandler button.Click, AddressOf btnAdd_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As BoundField
            Dim field As New BoundField()
            field.DataField = "ItemName"
            field.HeaderText = "Item Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As BoundField
            Dim field As New BoundField()
            field.DataField = "Amount"
            field.HeaderText = "Amount"
            Return field
        End Function

        ''' <summary>
        ''' The "Edit" CommandName bubbles to the GridView, which raises RowEditing and so calls
        ''' grd_list_Edit. Every row's link has the ID lbtnEdit, but each row is a naming container,
        ''' so the rendered IDs differ.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LinkButton
            Dim link As New LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "lbtnEdit"
            link.CommandName = "Edit"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return link
        End Function

        ''' <summary>
        ''' Runs once per row of grd_list and wraps the edit link in whitespace literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editLink As LinkButton = __BuildControl__control22()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As TemplateField
            Dim field As New TemplateField()
            ' Builds the Edit column from __BuildControl__control21. No extract method is given,
            ' so the column yields no bound values.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control21), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' The confirm dialog returns false when the user cancels, and then the link does not post
        ''' back. When the user confirms, the "Delete" CommandName makes the GridView raise
        ''' RowDeleting, which calls grd_list_Delete.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As LinkButton
            Dim link As New LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "lbtnDelete"
            link.OnClientClick = "return confirm('Sure you want to remove this from the list?')"
            link.CommandName = "Delete"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return link
        End Function

        ''' <summary>
        ''' Per-row builder for the delete link, the same pattern as the edit column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As LinkButton = __BuildControl__control25()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control24), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Sets the column order: item name, amount, edit link, delete link.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(columns As DataControlFieldCollection)
            Dim itemField As BoundField = __BuildControl__control18()
            columns.Add(itemField)
            Dim amountField As BoundField = __BuildControl__control19()
            columns.Add(amountField)
            Dim editField As TemplateField = __BuildControl__control20()
            columns.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control23()
            columns.Add(deleteField)
        End Sub

        ''' <summary>
        ''' Both FeesItemID and Amount are data keys, so each row's ID and amount can be read from
        ''' DataKeys in that order without hidden columns. Paging is off, so every bound row
        ''' renders. RowDeleting and RowEditing are handled, because the grid has no data source
        ''' control to do that work.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd_list() As GridView
            Dim grid As New GridView()
            grd_list = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd_list"
            grid.AutoGenerateColumns = False
            Dim keys(1) As String
            keys(0) = "FeesItemID"
            keys(1) = "Amount"
            grid.DataKeyNames = keys
            __BuildControl__control17(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_list_Delete
            AddHandler grid.RowEditing, AddressOf grd_list_Edit
            Return grid
        End Function

        ''' <summary>
        ''' No ValidationGroup is set, so the click uses the default group. Every validator on this
        ''' page belongs to a named group, so none of them blocks btnApplyNew_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnApplyNew() As Button
            Dim button As New Button()
            btnApplyNew = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnApplyNew"
            button.Text = "Apply Additional Fees"
            button.CssClass = "button"
            AddHandler button.Click, AddressOf btnApplyNew_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrint() As Button
            Dim button As New Button()
            btnPrint = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnPrint"
            button.Text = "Print"
            button.CssClass = "button"
            Return button
        End Function

        ''' <summary>
        ''' The panel starts hidden. Its controls are still created and their fields assigned, but
        ''' none render, and their client validators do not run, until something sets Visible True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim panel As New Panel()
            pnlDisplay = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlDisplay"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            ' This literal opens the bill-details table. Each following pair of literal and
            ' control continues it in render order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
            Dim infoLabel As Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim yearLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(yearLabel)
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
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr> " & vbCrLf & "                <tr>" & vbCrLf & "                <td>"))
            Dim boardingLabel As Label = __BuildControlLabel7()
            parser.AddParsedSubObject(boardingLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim boardingList As RadioButtonList = __BuildControlradBoarding()
            parser.AddParsedSubObject(boardingList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>    " & vbCrLf & "                 </tbody>  " & vbCrLf & "                  <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        "))
            Dim getFeesButton As Button = __BuildControlbtnGetFees()
            parser.AddParsedSubObject(getFeesButton)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>                               " & vbCrLf & "  </table>              " & vbCrLf & "  "))
            ' The fees grid sits between the details table and the additional-items table, outside
            ' both.
            Dim feesGrid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(feesGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   <table class=""adminlist"">" & vbCrLf & "   <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
            Dim addItemsLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(addItemsLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>" & vbCrLf & "           <tr>" & vbCrLf & "                <td>"))
            Dim itemLabel As Label = __BuildControllbClassCat()
            parser.AddParsedSubObject(itemLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                   "))
            Dim itemBox As TextBox = __BuildControltxtNewItem()
            parser.AddParsedSubObject(itemBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim itemValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(itemValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim amountLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(amountLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim amountBox As TextBox = __BuildControltxtAmount()
            parser.AddParsedSubObject(amountBox)
            ' The range validator follows the amount box directly, and the required validator
            ' comes after it, so both "*" markers appear beside the box.
            Dim amountRangeValidator As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRangeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(amountValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>             " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim totalLabel As Label = __BuildControlLabel4()
            parser.AddParsedSubObject(totalLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim totalBox As TextBox = __BuildControltxtTotalAmount()
            parser.AddParsedSubObject(totalBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>                " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim addButton As Button = __BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            ' grd_list renders in its own centred row below btnAdd, so items added to the list
            ' appear under the entry fields.
            Dim listGrid As GridView = __BuildControlgrd_list()
            parser.AddParsedSubObject(listGrid)
            parser.AddParsedSubObject(New LiteralControl("                   " & vbCrLf & "                    </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr><td colspan=""2"" align=""center"">" & vbCrLf & "                      "))
            Dim applyButton As Button = __BuildControlbtnApplyNew()
            parser.AddParsedSubObject(applyButton)
            parser.AddParsedSubObject(New LiteralControl("</td></tr> " & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>    " & vbCrLf & "                  <tr><td colspan=""2"">" & vbCrLf & "                      "))
            Dim printButton As Button = __BuildControlbtnPrint()
            parser.AddParsedSubObject(printButton)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "                  </tfoot>" & vbCrLf & "   </table>" & vbCrLf & " "))
            Return panel
        End Function

        ''' <summary>
        ''' Fills the mainContent region in render order: the script include, hdnID, pnlError, the
        ''' search table, pnlDisplay, then trailing markup from the string resource.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(container As Control)
            Dim parser As IParserAccessor = container
            ' The script path is relative to this page's folder. Scripts.js is expected to define
            ' popSecondaryLarge, which the Search link calls.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim idField As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(idField)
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
            ' Added right after the text box with no literal in between, so its "*" renders next
            ' to the input.
            Dim studentIdValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIdValidator)
            ' The search popup URL is root-relative and assumes the site is served under
            ' /velveRia. The same holds for the icon paths in grd_list.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">" & vbCrLf & "    Search</a>" & vbCrLf))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>    " & vbCrLf & "<tr><td colspan=""2""></td></tr>" & vbCrLf & "</table>" & vbCrLf))
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            ' Appends trailing markup read from the string resource registered by
            ' SetStringResourcePointer. That pointer must be set before this template is built.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(136248, 283, True))
        End Sub

        ''' <summary>
        ''' Sets the master page, titles the page and registers the content template under
        ''' "mainContent". That name must match a ContentPlaceHolder ID in Finance.master.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(page As myfinance_students_studentbills_aspx)
            page.MasterPageFile = "~/myFinance/Finance.master"
            page.MaintainScrollPositionOnPostBack = True
            page.Title = "Untitled Page"
            ' Runs during tree construction, so any culture chosen by an override of
            ' InitializeCulture is in place before postback data loads or controls bind.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = page
            ' Only line breaks are added at the page level. A page using a master page may have
            ' nothing but whitespace outside its Content regions.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The order matters. The base class initialises first, the string resource is registered
        ''' before the content template can read it, the tree is built, the file dependencies are
        ''' attached, and only then is request validation switched on.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on validation of Form, QueryString and Cookies. A later read of those
            ' collections throws HttpRequestValidationException if a value contains markup such as
            ' "<b>".
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a constant, the same for every instance of this page type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 235502912
        End Function

        ''' <summary>
        ''' The IHttpHandler entry point. It passes the whole request to the base page, which runs
        ''' the page lifecycle.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

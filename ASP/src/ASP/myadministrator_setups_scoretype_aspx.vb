' Builds the Score Types setup page for the admin area and runs it as an HTTP handler on top of
' the myAdministrator_Setups_ScoreType code-behind class. During FrameworkInitialize the page
' attaches the iAdmin master page and registers two content templates. The head template holds a
' ScriptManager and two hidden fields. The main template holds an entry form (class group, score
' type, percentage and sort index, with validators and a Save button) above a GridView that lists
' score types with Edit links and Delete buttons. Each builder stores its control in a field
' declared on the base class, so the base class's event handlers work on the same instances that
' get rendered.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Page class that is served for the ScoreType.aspx path. It inherits the handlers
    ''' dopClassGroup_SelectedIndexChanged, btnSave_Click and grd_Delete, and the control fields,
    ''' from the base class.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_scoretype_aspx
        Inherits Global.myAdministrator_Setups_ScoreType
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set on first construction so the dependency list is built once per type rather than once
        ''' per request. It is Shared, so every later instance skips that block.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing here; FrameworkInitialize still hands it to SetStringResourcePointer
        ''' before the tree is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the markup and code file paths, built by the first instance and reused
        ''' by every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The base constructor runs first, so fields the base class initialises exist before
            ' the virtual path and dependencies are set.
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/ScoreType.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' In VB, dependencies(3) declares four slots, indexes 0 to 3, which matches the
                ' four paths below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/ScoreType.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
                dependencies(3) = "~/myAdministrator/Setups/ScoreType.aspx.vb"
                ' The wrapped list is cached in the shared field and attached to each instance
                ' later, in FrameworkInitialize.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30,000,000 allows a request to run roughly
            ' 347 days before the server may abort it.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Builds the ScriptManager for the head content and assigns it to the ScriptManager1 field
        ''' before returning it. Setting TemplateControl to the page makes relative paths and event
        ''' wiring resolve against this page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field hdnID starts with no value. What it carries between posts is up to the base
        ''' class's code.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field hdnPercnt starts at "0", which matches the initial text of txtPercentage.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPercnt() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnPercnt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnPercnt"
            ctrl.Value = "0"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the headContent placeholder. The order of AddParsedSubObject calls sets the render
        ''' order: whitespace, ScriptManager, hdnID, then hdnPercnt, each separated by a whitespace
        ''' literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManagerControl As ScriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim idField As HiddenField = Me.__BuildControlhdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim percentField As HiddenField = Me.__BuildControlhdnPercnt()
            parser.AddParsedSubObject(percentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End Sub

        ''' <summary>
        ''' Every label and input builder here calls ApplyStyleSheetSkin before setting ID and Text,
        ''' so the values set in code override any theme skin values for the same properties.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            Me.lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Score Types Setup"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            Me.lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim ctrl As New Label()
            Me.lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "Class Group:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder item with text "-" and an empty value. An empty value is what lets
        ''' RequiredFieldValidator3 reject "no group chosen".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds the placeholder item to the list's static items while the list is being built,
        ''' before any data binding happens.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control3()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClassGroup() As DropDownList
            Dim ctrl As New DropDownList()
            Me.dopClassGroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClassGroup"
            ' AppendDataBoundItems keeps the "-" item when groups are bound later. For example,
            ' binding three groups gives four items, with "-" at index 0.
            ctrl.AppendDataBoundItems = True
            ' AutoPostBack posts the form as soon as the selection changes, and then
            ' SelectedIndexChanged runs in the base class's handler.
            ctrl.AutoPostBack = True
            ' Bound rows supply the Description column as the visible text and the GroupID column
            ' as the item value.
            ctrl.DataTextField = "Description"
            ctrl.DataValueField = "GroupID"
            ctrl.Width = New Unit(135.0, UnitType.Pixel)
            Me.__BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClassGroup_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Required check on the class group list. With the default empty InitialValue, leaving "-"
        ''' selected (value "") fails, and the validator shows "*".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            Me.RequiredFieldValidator3 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            validator.ControlToValidate = "dopClassGroup"
            validator.ErrorMessage = "Required"
            ' All four validators and btnSave share the group "Validator", so pressing Save checks
            ' exactly these four and nothing else on the page.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(validator, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblScoreType() As Label
            Dim ctrl As New Label()
            Me.lblScoreType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblScoreType"
            ctrl.Text = "Score Type"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtScoreType() As TextBox
            Dim ctrl As New TextBox()
            Me.txtScoreType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtScoreType"
            Return ctrl
        End Function

        ''' <summary>
        ''' Required check on the score type text box. An empty or whitespace-only entry fails and
        ''' shows "*".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            Me.RequiredFieldValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ControlToValidate = "txtScoreType"
            validator.ErrorMessage = "RequiredFieldValidator"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(validator, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblPer() As Label
            Dim ctrl As New Label()
            Me.lblPer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPer"
            ctrl.Text = "Percentage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPercentage() As TextBox
            Dim ctrl As New TextBox()
            Me.txtPercentage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPercentage"
            ' Starts at "0", so an untouched form submits a percentage that passes the 0 to 100
            ' range check.
            ctrl.Text = "0"
            Return ctrl
        End Function

        ''' <summary>
        ''' Range check on txtPercentage. The bounds 0 and 100 are inclusive, and values are
        ''' compared as Double, so "42.5" passes while "101" and "abc" fail.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim validator As New RangeValidator()
            Me.RangeValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RangeValidator1"
            validator.ControlToValidate = "txtPercentage"
            validator.ErrorMessage = "Error"
            validator.MaximumValue = "100"
            validator.MinimumValue = "0"
            ' An empty box passes a RangeValidator, because range validation only runs on
            ' non-empty input. Only the initial "0" keeps this field from being blank by default.
            validator.Type = ValidationDataType.Double
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(validator, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' The sort index box has no starting text and no required validator, so it can be posted
        ''' empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSIndex() As TextBox
            Dim ctrl As New TextBox()
            Me.txtSIndex = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSIndex"
            ctrl.Width = New Unit(47.0, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the RangeValidator stored in ra, which checks txtSIndex against 0 to 100
        ''' inclusive.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlra() As RangeValidator
            Dim validator As New RangeValidator()
            Me.ra = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "ra"
            validator.MaximumValue = "100"
            validator.MinimumValue = "0"
            validator.ControlToValidate = "txtSIndex"
            validator.ErrorMessage = "Error"
            ' Integer comparison means "3.5" fails while "3" and "100" pass. An empty box passes,
            ' as with any range validator.
            validator.Type = ValidationDataType.Integer
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(validator, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Builds the Save button wired to btnSave_Click. A Button validates its ValidationGroup
        ''' before the server Click event runs, and the client-side validators block the submit when
        ''' a check fails.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Literal for the Class Category column. It holds two static strings and one bound string,
        ''' rendered in the order static 0, bound 0, static 1, so the category text sits between two
        ''' runs of whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control7
            Return literal
        End Function

        ''' <summary>
        ''' Runs once for each grid row when that row data binds. Eval reads ClassGroupID from the
        ''' current row's data item. The value goes through FieldNames.classGroup, and the result is
        ''' converted to text using the current culture.
        ''' </summary>
        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim dataContainer As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.classGroup(Me.Eval("ClassGroupID")), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template body for the category cell. Each row gets its own literal instance, because the
        ''' template method runs once per row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control7()
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' The CompiledBindableTemplateBuilder runs __BuildControl__control6 for every item row,
        ''' passing that row's cell as the container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6), Nothing)
            field.HeaderText = "Class Category"
            Return field
        End Function

        ''' <summary>
        ''' The three bound fields render the ScoreType, percentage and sortIndex columns of the
        ''' bound data as plain cell text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "ScoreType"
            field.HeaderText = "Score Type"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "percentage"
            field.HeaderText = "Percentage"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "sortIndex"
            field.HeaderText = "Sort Index"
            Return field
        End Function

        ''' <summary>
        ''' Edit link literal with three static strings and two bound strings, interleaved as static
        ''' 0, bound 0, static 1, bound 1, static 2.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            ' The link points back to this same page, so choosing Edit reloads ScoreType.aspx with
            ' the row's keys in the query string.
            literal.SetStaticString(0, vbCrLf & "                <a href=""ScoreType.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control13
            Return literal
        End Function

        ''' <summary>
        ''' Fills the two query values from the current row. With SchoolID 5 and ScoreTypeID 12, the
        ''' link becomes ScoreType.aspx?sID=5&amp;ID=12.
        ''' </summary>
        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim dataContainer As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("SchoolID"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Me.Eval("ScoreTypeID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control13()
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' The delete button is not stored in a page field, because one copy exists per row. The
        ''' row's naming container keeps each copy's ID "lbtnDelete" unique on the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' If the user cancels the confirm dialog, the script returns false and no postback
            ' happens.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The command name "Delete", raised from inside a GridView row, makes the grid raise
            ' RowDeleting for that row. This is how grd_Delete gets called.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Delete cell template: whitespace, the link button with its icon markup as child content,
        ''' then whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = Me.__BuildControl__control16()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Adds the grid columns in display order: category, score type, percentage, sort index,
        ''' edit and delete. Reordering these calls reorders the rendered columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal columns As DataControlFieldCollection)
            Dim categoryField As TemplateField = Me.__BuildControl__control5()
            columns.Add(categoryField)
            Dim scoreTypeField As BoundField = Me.__BuildControl__control8()
            columns.Add(scoreTypeField)
            Dim percentageField As BoundField = Me.__BuildControl__control9()
            columns.Add(percentageField)
            Dim sortIndexField As BoundField = Me.__BuildControl__control10()
            columns.Add(sortIndexField)
            Dim editField As TemplateField = Me.__BuildControl__control11()
            columns.Add(editField)
            Dim deleteField As TemplateField = Me.__BuildControl__control14()
            columns.Add(deleteField)
        End Sub

        ''' <summary>
        ''' Builds the results grid. Its data source is set and bound elsewhere, because nothing in
        ''' this builder binds it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            Me.grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With AutoGenerateColumns off, only the six columns added here are shown, whatever
            ' other fields the data carries.
            ctrl.AutoGenerateColumns = False
            ' ScoreTypeID is the only data key. It lets the row's ScoreTypeID be looked up from
            ' DataKeys or the deleting event's Keys during RowDeleting.
            Dim keyNames(0) As String
            keyNames(0) = "ScoreTypeID"
            ctrl.DataKeyNames = keyNames
            Me.__BuildControl__control4(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf Me.grd_Delete
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the mainContent placeholder. Static HTML literals alternate with built controls,
        ''' so the form table and then the grid come out in this order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = Me.__BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = Me.__BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As Label = Me.__BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classGroupList As DropDownList = Me.__BuildControldopClassGroup()
            parser.AddParsedSubObject(classGroupList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classGroupValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(classGroupValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim scoreTypeLabel As Label = Me.__BuildControllblScoreType()
            parser.AddParsedSubObject(scoreTypeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim scoreTypeBox As TextBox = Me.__BuildControltxtScoreType()
            parser.AddParsedSubObject(scoreTypeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim scoreTypeValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(scoreTypeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim percentageLabel As Label = Me.__BuildControllblPer()
            parser.AddParsedSubObject(percentageLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim percentageBox As TextBox = Me.__BuildControltxtPercentage()
            parser.AddParsedSubObject(percentageBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim percentageValidator As RangeValidator = Me.__BuildControlRangeValidator1()
            parser.AddParsedSubObject(percentageValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Sort Index:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sortIndexBox As TextBox = Me.__BuildControltxtSIndex()
            parser.AddParsedSubObject(sortIndexBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim sortIndexValidator As RangeValidator = Me.__BuildControlra()
            parser.AddParsedSubObject(sortIndexValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is plain HTML with no server handler. Its script sends the browser
            ' to default.aspx without posting the form or running validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = Me.__BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets up the page level: master page, title, culture, and the two content templates keyed
        ''' by placeholder ID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myadministrator_setups_scoretype_aspx)
            ' The master page has to be assigned this early, because MasterPageFile can only be
            ' changed up to PreInit.
            page.MasterPageFile = "~/myAdministrator/iAdmin.master"
            page.Title = "Untitled Page"
            ' Calls InitializeCulture before any content is built, so a culture set by an override
            ' is in effect for later parsing and for the CurrentCulture conversions in data
            ' binding.
            Me.InitializeCulture()
            ' The master instantiates each template into its ContentPlaceHolder with the matching
            ' ID, so "headContent" and "mainContent" must match IDs in iAdmin.master.
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = CType(page, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs before the page life cycle events, so the whole control tree exists before Init and
        ''' before view state is loaded.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialisation runs first, so the page is ready before the string resources
            ' and the controls are added.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup-like input when they are first read. A match throws an exception.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value for this page type. The framework uses it in view state checks to
        ''' tell this page's view state apart from view state posted from another page type.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 980270104
        End Function

        ''' <summary>
        ''' Handles the request by passing it straight to Page.ProcessRequest, which runs the full
        ''' page life cycle, including the tree built in FrameworkInitialize.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

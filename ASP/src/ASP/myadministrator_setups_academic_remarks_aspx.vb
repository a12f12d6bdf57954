' Builds the control tree of the Academic Remarks setup page, which renders inside the iAdmin
' master page. FrameworkInitialize calls __BuildControlTree, which registers two content
' templates: headContent holds a ScriptManager and a hidden field, and mainContent holds an entry
' form (class group list, aggregate From and To boxes, remark text, Save button) followed by a
' GridView listing remarks. Each __BuildControl method creates one control, stores it in the
' matching inherited field, sets its properties and event handlers, and returns it so the
' enclosing builder can add it in markup order between LiteralControl fragments. Shared fields
' hold the string resource and file dependencies, filled by the first constructor call and reused
' by every later instance. Grid cells are filled by DataBinding handlers that Eval columns of the
' row being bound.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Derives from the page's code-behind class, whose fields (ScriptManager1, hdnID, grd and the
    ''' rest) the builders below assign, and implements IHttpHandler so the runtime can hand
    ''' requests to ProcessRequest.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_academic_remarks_aspx
        Inherits myAdministrator_Setups_Academic_Remarks
        Implements IHttpHandler

        ''' <summary>
        ''' Set once the shared resource and dependency fields are filled, so later constructions
        ''' skip that work; being Shared, it is kept for the type rather than for each request's
        ''' page instance.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Pointer returned by ReadStringResource; FrameworkInitialize passes it to
        ''' SetStringResourcePointer on every instance before the tree is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list built once in the constructor and attached to each instance in
        ''' FrameworkInitialize, so a change to any listed file invalidates the page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Runs on every construction, before the shared block, so each instance knows its own
            ' virtual path.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Academic_Remarks.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' VB array bounds are upper bounds, so dependencies(3) holds four entries, indexes
                ' 0 through 3, matching the four paths below: the page, its master page and both
                ' code-behind files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/Academic_Remarks.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
                dependencies(3) = "~/myAdministrator/Setups/Academic_Remarks.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds; it is set on each instance, outside the one-time block,
            ' because it belongs to the request rather than to the type.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ' The field is assigned before any property is set, so the code-behind sees the same
            ' object the tree holds.
            ScriptManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' AddParsedSubObject appends children in call order, so the literal whitespace and
            ' controls render in exactly the sequence added here.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' The ScriptManager goes into headContent, ahead of everything in mainContent.
            Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The theme skin is applied before the explicit properties below, so values set
            ' afterwards, such as Text, override whatever the skin supplies.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Academic Remarks Setup"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Remark is based on Aggregate of All Subjects for the term"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Class Group:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' This placeholder item has an empty Value; RequiredFieldValidator6 treats an empty
            ' value as missing, so submitting with "-" still selected fails the "Validator" group.
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClassGroup() As DropDownList
            Dim ctrl As New DropDownList()
            dopClassGroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClassGroup"
            ' Keeps the "-" placeholder when the list is data bound; without it binding would
            ' clear Items and drop the placeholder.
            ctrl.AppendDataBoundItems = True
            ' Each selection change posts the page back at once and raises SelectedIndexChanged on
            ' the server.
            ctrl.AutoPostBack = True
            ' The bound source must expose Description and GroupID columns; for a row with GroupID
            ' 4 and Description "Primary", the item shows "Primary" and posts "4".
            ctrl.DataTextField = "Description"
            ctrl.DataValueField = "GroupID"
            ctrl.Width = New Unit(135.0, UnitType.Pixel)
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopClassGroup_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator6 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator6"
            ' ControlToValidate is matched by ID string, so renaming dopClassGroup without
            ' updating this value breaks the validator.
            ctrl.ControlToValidate = "dopClassGroup"
            ctrl.ErrorMessage = "Required"
            ' Only btnSave uses the "Validator" group, so these checks run on Save and not on the
            ' class group postback.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child renders in place of the validator, while ErrorMessage is the text a
            ' validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblFrom() As Label
            Dim ctrl As New Label()
            lblFrom = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblFrom"
            ctrl.Text = "From"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAggFrom() As TextBox
            Dim ctrl As New TextBox()
            txtAggFrom = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAggFrom"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator2() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator2"
            ctrl.ControlToValidate = "txtAggFrom"
            ctrl.ErrorMessage = "Value not allowed"
            ' Values compare as Double: "45.5" and "0" pass, while "100.01" or "-1" fail; text
            ' that does not parse as a number also fails.
            ctrl.MaximumValue = "100"
            ctrl.MinimumValue = "0"
            ctrl.Type = ValidationDataType.Double
            ' A RangeValidator accepts an empty box, so RequiredFieldValidator2 below is what
            ' makes From mandatory.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "txtAggFrom"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTo() As Label
            Dim ctrl As New Label()
            lblTo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTo"
            ctrl.Text = "To"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAggTo() As TextBox
            Dim ctrl As New TextBox()
            txtAggTo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAggTo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator3() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator3"
            ' Same 0 to 100 Double range as the From box, with RequiredFieldValidator3 covering
            ' the empty case.
            ctrl.ControlToValidate = "txtAggTo"
            ctrl.ErrorMessage = "Value not allowed"
            ctrl.MaximumValue = "100"
            ctrl.MinimumValue = "0"
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtAggTo"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRemark() As Label
            Dim ctrl As New Label()
            lblRemark = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemark"
            ctrl.Text = "Remark"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRemark() As TextBox
            Dim ctrl As New TextBox()
            txtRemark = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRemark"
            ' The only fixed-width text box here, giving room for longer remark text.
            ctrl.Width = New Unit(300.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ' Whitespace-only input counts as empty for a RequiredFieldValidator, so a remark of
            ' spaces is rejected.
            ctrl.ControlToValidate = "txtRemark"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ' Clicking validates only the "Validator" group; a client-side failure stops the
            ' postback, and on the server the group's result is available through Page.IsValid
            ' when Click is raised.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' Two static strings and one bound slot, rendered in the order static 0, bound 0,
            ' static 1.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control7
            Return literal
        End Function

        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Reads ClassGroupID from the current row and passes it through FieldNames.classGroup;
            ' Convert.ToString turns a Nothing result into an empty string, so the cell then shows
            ' only whitespace.
            literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.classGroup(Eval("ClassGroupID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            ' The template is instantiated once per data row, calling __BuildControl__control6
            ' with that row's container, so each row gets its own literal and DataBinding handler.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "Class Category"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            ' Three static strings and two bound slots, rendered as whitespace, AggregateFrom, " -
            ' ", AggregateTo, whitespace.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, " - ")
            literal.SetStaticString(2, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control10
            Return literal
        End Function

        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' With CurrentCulture, AggregateFrom 40 and AggregateTo 59.5 render as "40 - 59.5", or
            ' "40 - 59,5" under a culture with a comma decimal separator.
            literal.SetDataBoundString(0, Convert.ToString(Eval("AggregateFrom"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Eval("AggregateTo"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control10()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "Aggregates"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            ' A BoundField HTML-encodes its value by default, so markup typed into a remark shows
            ' as text.
            field.DataField = "Remark"
            field.HeaderText = "Remark"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            ' Assembles a link back to this page carrying the row's keys: SchoolID 3 and RemarkID
            ' 17 give "Academic_Remarks.aspx?sID=3&ID=17".
            literal.SetStaticString(0, vbCrLf & "                <a href=""Academic_Remarks.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' SchoolID fills the slot between "?sID=" and "&ID=", and RemarkID the slot after
            ' "&ID=", so the bound slot order must match the static string order.
            literal.SetDataBoundString(0, Convert.ToString(Eval("SchoolID"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Eval("RemarkID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control14()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every row reuses the ID lbtnDelete; each GridView row is its own naming container,
            ' so the rendered client IDs still differ.
            ctrl.ID = "lbtnDelete"
            ' confirm returns false when the user cancels, and returning it from OnClientClick
            ' stops the postback, so no delete command reaches the server.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The GridView turns a "Delete" command from a row into its RowDeleting event, raised
            ' for that row's index.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The delete link sits between whitespace literals inside the row cell, in the order
            ' added here.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control17()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As DataControlFieldCollection)
            ' Columns render in the order added: Class Category, Aggregates, Remark, Edit, Delete.
            Dim classField As TemplateField = __BuildControl__control5()
            __ctrl.Add(classField)
            Dim aggregateField As TemplateField = __BuildControl__control8()
            __ctrl.Add(aggregateField)
            Dim remarkField As BoundField = __BuildControl__control11()
            __ctrl.Add(remarkField)
            Dim editField As TemplateField = __BuildControl__control12()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control15()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With auto generation off, only the five columns built in __BuildControl__control4
            ' appear, whatever columns the bound source has.
            ctrl.AutoGenerateColumns = False
            ' A single-element array: keyNames(0) is the only index.
            Dim keyNames(0) As String
            keyNames(0) = "RemarkID"
            ' The grid keeps each row's RemarkID in view state, so RowDeleting can read the key of
            ' the row being deleted through e.Keys or DataKeys.
            ctrl.DataKeyNames = keyNames
            ctrl.AllowSorting = True
            ctrl.PageSize = 50
            __BuildControl__control4(ctrl.Columns)
            ' Delete link clicks arrive in grd_Delete through RowDeleting; RowCreated runs for
            ' every row the grid creates, header rows included.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The form is a plain HTML table with the "adminlist" class; server controls are
            ' inserted between the fixed markup fragments.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim noteLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(noteLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim groupLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(groupLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim groupList As DropDownList = __BuildControldopClassGroup()
            parser.AddParsedSubObject(groupList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim groupRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(groupRequired)
            ' Each form row pairs a label cell with an input cell that also holds the input's
            ' validators, which render as "*" next to it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim fromLabel As Label = __BuildControllblFrom()
            parser.AddParsedSubObject(fromLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim fromText As TextBox = __BuildControltxtAggFrom()
            parser.AddParsedSubObject(fromText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim fromRange As RangeValidator = __BuildControlRangeValidator2()
            parser.AddParsedSubObject(fromRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim fromRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(fromRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim toLabel As Label = __BuildControllblTo()
            parser.AddParsedSubObject(toLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim toText As TextBox = __BuildControltxtAggTo()
            parser.AddParsedSubObject(toText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim toRange As RangeValidator = __BuildControlRangeValidator3()
            parser.AddParsedSubObject(toRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim toRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(toRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim remarkLabel As Label = __BuildControllblRemark()
            parser.AddParsedSubObject(remarkLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim remarkText As TextBox = __BuildControltxtRemark()
            parser.AddParsedSubObject(remarkText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim remarkRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(remarkRequired)
            ' The blank row separates the inputs from the footer that holds the buttons.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML, not a server control, so it navigates to default.aspx in the
            ' browser without posting back or running validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid follows the form table, so it renders below the Save and Cancel buttons.
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_academic_remarks_aspx)
            ' Keeps the scroll position across postbacks, including those raised by the
            ' auto-posting class group list.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' A master page can only be assigned in or before PreInit, which is why it is set
            ' while the tree is being built.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            ' Called here, before any control is databound, so the culture in effect is the one
            ' the binding handlers use for CultureInfo.CurrentCulture.
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in
            ' iAdmin.master; the templates are instantiated into those placeholders.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' A page with a master page may hold only whitespace outside its content templates, so
            ' these literals carry nothing but line breaks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, then the string resource pointer is set before
            ' __BuildControlTree creates any control.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Dependencies are attached after the tree is built, using the list cached in the
            ' shared field.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput marks Form, QueryString and Cookies for request validation when they
            ' are next read, so it runs before any code-behind handler reads them.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for this page type rather than computing a value at run
            ' time.
            Return 1320685913
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Hands the request to the base Page, which drives the page life cycle including
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

' Builds, in code, the class setup admin page. The page has a form for a class's name, category,
' program, teacher, ID acronym and sort index, followed by a paged grid of classes with copy, edit
' and delete actions. FrameworkInitialize calls BuildControlTree, which attaches the master page
' and registers BuildContent as the content for the "mainContent" placeholder. BuildContent then
' calls the control builders in render order, and each builder also stores its new control in the
' matching field of the inherited class. The handlers wired here (btnSave_Click, grd_Delete,
' grd_OnRow, grd_PageIndexChanging) are inherited, and the grid's template columns fill each row
' from that row's data item during DataBinding.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities

Namespace ASP
''' <summary>
''' Adds the control tree on top of the inherited page logic; implementing IRequiresSessionState
''' makes the runtime give each request read-write session state.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_class_aspx
    Inherits myAdministrator_Setups_Class
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page, so only the first constructor call builds the
    ''' dependency list and later requests reuse it.
    ''' </summary>
    Private Shared initialized As Boolean
    ''' <summary>
    ''' Holds the list returned by GetWrappedFileDependencies; FrameworkInitialize registers it on
    ''' each new instance, tying the page to the page file, the master page and their code files.
    ''' </summary>
    Private Shared fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Tells the framework where this page lives, so "~" and relative paths used by the page
        ' resolve from the Setups folder.
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Class.aspx"
        ' The flag is checked without a lock, so concurrent first requests may each build the
        ' list; the result is the same either way.
        If Not initialized Then
            Dim dependencies As String() = New String() {
                "~/myAdministrator/Setups/Class.aspx",
                "~/myAdministrator/iAdmin.master",
                "~/myAdministrator/iAdmin.master.cs",
                "~/myAdministrator/Setups/Class.aspx.cs"}
            fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
        ' Runs on every construction and sets the request's script timeout, in seconds, to
        ' 30000000, so long requests on this page are not cut off by the default limit.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Every builder follows the same steps: create the control, store it in the inherited field of
    ''' the same name so handlers can reach it, point TemplateControl at this page, apply the skin,
    ''' then set ID and properties. This builder makes the hidden field hdnID and gives it no
    ''' initial value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildHdnID() As HiddenField
        Dim field As New HiddenField()
        hdnID = field
        field.TemplateControl = Me
        field.ID = "hdnID"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLbTable() As Label
        Dim label As New Label()
        lbTable = label
        label.TemplateControl = Me
        ' The style sheet theme is applied before the explicit properties below, so the Text and
        ' other values set here take precedence over the skin.
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbTable"
        label.Text = "Classes Setup"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLblInform() As Label
        Dim label As New Label()
        lblinform = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblinform"
        label.Text = "Columns marked (*) are Required"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLbTitle() As Label
        Dim label As New Label()
        lbTitle = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbTitle"
        label.Text = "Class Name:"
        Return label
    End Function

    ''' <summary>
    ''' The class name box is 250 pixels wide, matching the three drop-down lists, so the form
    ''' column lines up.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildTxtClass() As TextBox
        Dim box As New TextBox()
        txtClass = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtClass"
        box.Width = New Unit(250.0R, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' This validator checks txtClass against the default empty InitialValue after trimming, so a
    ''' name made only of spaces fails just like a blank one.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildRequiredFieldValidator1() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator1 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator1"
        validator.ControlToValidate = "txtClass"
        validator.ErrorMessage = "RequiredFieldValidator"
        ' Shares the group "Validator" with the other three validators and btnSave, so clicking
        ' Save runs all four checks together.
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        ' Parsing a literal into the validator sets its Text, so "*" appears beside the field
        ' instead of the ErrorMessage string.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLbClassCat() As Label
        Dim label As New Label()
        lbClassCat = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbClassCat"
        label.Text = "Class Category:"
        Return label
    End Function

    ''' <summary>
    ''' The placeholder "-" item has an empty value, which is what the required validators treat as
    ''' "nothing chosen".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildClassCategoryDefaultItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildClassCategoryItems(items As ListItemCollection)
        Dim item As ListItem = BuildClassCategoryDefaultItem()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' The class category list shows each bound row's Description and posts its CategoryID, with
    ''' "-" placed first.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildDopClassCat() As DropDownList
        Dim list As New DropDownList()
        dopClassCat = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopClassCat"
        ' Keeps the "-" item when the list is data bound: bound rows are appended after it instead
        ' of replacing it.
        list.AppendDataBoundItems = True
        list.DataTextField = "Description"
        list.DataValueField = "CategoryID"
        list.Width = New Unit(250.0R, UnitType.Pixel)
        ' Adding "-" at build time makes it the first item, so it is selected until the user picks
        ' a bound entry.
        BuildClassCategoryItems(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' Because "-" has an empty value and InitialValue stays empty, leaving the category on "-"
    ''' fails this check, while any bound CategoryID passes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator2 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator2"
        validator.ControlToValidate = "dopClassCat"
        validator.ErrorMessage = "RequiredFieldValidator"
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLblProg() As Label
        Dim label As New Label()
        lblProg = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblProg"
        label.Text = "School Program:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildProgramDefaultItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildProgramItems(items As ListItemCollection)
        Dim item As ListItem = BuildProgramDefaultItem()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' The program list has no validator in this tree, so saving with "-" selected is accepted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildDopProgram() As DropDownList
        Dim list As New DropDownList()
        dopProgram = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopProgram"
        list.AppendDataBoundItems = True
        list.DataTextField = "ProgramName"
        list.DataValueField = "ProgramID"
        list.Width = New Unit(250.0R, UnitType.Pixel)
        BuildProgramItems(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildLabel1() As Label
        Dim label As New Label()
        Label1 = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "Label1"
        label.Text = "Class Teacher:"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildTeacherDefaultItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildTeacherItems(items As ListItemCollection)
        Dim item As ListItem = BuildTeacherDefaultItem()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' The teacher list shows TeacherName, posts TeacherID and starts on "-"; reqTeach below makes
    ''' a real choice required.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildDopTeacher() As DropDownList
        Dim list As New DropDownList()
        dopTeacher = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopTeacher"
        list.AppendDataBoundItems = True
        list.DataTextField = "TeacherName"
        list.DataValueField = "TeacherID"
        list.Width = New Unit(250.0R, UnitType.Pixel)
        BuildTeacherItems(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildReqTeach() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        reqTeach = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "reqTeach"
        validator.ControlToValidate = "dopTeacher"
        validator.ErrorMessage = "RequiredFieldValidator"
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    ''' <summary>
    ''' The acronym box has no width or validator, so any text, including none, is accepted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildTxtIDForm() As TextBox
        Dim box As New TextBox()
        txtIDForm = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtIDForm"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildTxtSIndex() As TextBox
        Dim box As New TextBox()
        txtSIndex = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtSIndex"
        box.Width = New Unit(47.0R, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' The range is integer and inclusive, so "0" and "100" pass while "101", "-1", "12.5" or "abc"
    ''' fail. A blank box passes because a RangeValidator skips empty input, so the sort index is
    ''' optional.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildRa() As RangeValidator
        Dim validator As New RangeValidator()
        ra = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "ra"
        validator.MaximumValue = "100"
        validator.MinimumValue = "0"
        validator.ControlToValidate = "txtSIndex"
        validator.ErrorMessage = "Error"
        validator.Type = ValidationDataType.Integer
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    ''' <summary>
    ''' Save posts back only if every validator in the "Validator" group passes on the client. The
    ''' Click handler is btnSave_Click, inherited from the base class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildBtnSave() As Button
        Dim button As New Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.Text = "Save"
        button.CssClass = "button"
        button.ValidationGroup = "Validator"
        AddHandler button.Click, AddressOf btnSave_Click
        Return button
    End Function

    ''' <summary>
    ''' The ClassName value comes straight from each row's data item, with no lookup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildClassNameColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "ClassName"
        field.HeaderText = "Class"
        Return field
    End Function

    ''' <summary>
    ''' A literal with two fixed strings and one bound slot renders fixed 0, bound 0, fixed 1, so
    ''' the category text sits between the indentation strings.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildClassCategoryLiteral() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf BindClassCategoryLiteral
        Return literal
    End Function

    ''' <summary>
    ''' Runs for each grid row during DataBinding. Eval reads CategoryID from the row's current data
    ''' item and passes it to FieldNames.classCategory; the result is converted with the current
    ''' culture, and Nothing becomes an empty cell.
    ''' </summary>
    Public Sub BindClassCategoryLiteral(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(FieldNames.classCategory(MyBase.Eval("CategoryID")), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Called once for each row the template is instantiated in, so each row gets its own literal,
    ''' parsed in as a child of that row's cell.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildClassCategoryTemplate(container As Control)
        Dim literal As DataBoundLiteralControl = BuildClassCategoryLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Passing Nothing as the extract method makes the column display-only: nothing is read back
    ''' from it into the data source.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildClassCategoryColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildClassCategoryTemplate), Nothing)
        field.HeaderText = "Class Category"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildProgramLiteral() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf BindProgramLiteral
        Return literal
    End Function

    ''' <summary>
    ''' Same as the category binder, but Eval reads ProgramID and FieldNames.ProgramName produces
    ''' the displayed text.
    ''' </summary>
    Public Sub BindProgramLiteral(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(FieldNames.ProgramName(MyBase.Eval("ProgramID")), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub BuildProgramTemplate(container As Control)
        Dim literal As DataBoundLiteralControl = BuildProgramLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildProgramColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildProgramTemplate), Nothing)
        field.HeaderText = "School Program"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildTeacherLiteral() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf BindTeacherLiteral
        Return literal
    End Function

    ''' <summary>
    ''' Same pattern again: Eval reads TeacherID and FieldNames.TeacherName produces the displayed
    ''' text.
    ''' </summary>
    Public Sub BindTeacherLiteral(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(FieldNames.TeacherName(MyBase.Eval("TeacherID")), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub BuildTeacherTemplate(container As Control)
        Dim literal As DataBoundLiteralControl = BuildTeacherLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildTeacherColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildTeacherTemplate), Nothing)
        field.HeaderText = "Class Teacher"
        Return field
    End Function

    ''' <summary>
    ''' The Sort and ID Format columns show the raw sortIndex and IDFormat values of each row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildSortIndexColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "sortIndex"
        field.HeaderText = "Sort"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildIDFormatColumn() As BoundField
        Dim field As New BoundField()
        field.DataField = "IDFormat"
        field.HeaderText = "ID Format"
        Return field
    End Function

    ''' <summary>
    ''' Three fixed strings and two bound slots interleave as fixed 0, SchoolID, "&amp;ID=",
    ''' ClassID, fixed 2. For SchoolID 4 and ClassID 17 the link becomes
    ''' Class.aspx?Action=copy&amp;sID=4&amp;ID=17.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildCopyLiteral() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                <a href=""Class.aspx?Action=copy&sID=")
        literal.SetStaticString(1, "&ID=")
        literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/gtk-edit.png"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf BindCopyLiteral
        Return literal
    End Function

    ''' <summary>
    ''' Slot 0 must be SchoolID and slot 1 ClassID to line up with the sID= and ID= fixed strings;
    ''' swapping them would swap the query values.
    ''' </summary>
    Public Sub BindCopyLiteral(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ClassID"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub BuildCopyTemplate(container As Control)
        Dim literal As DataBoundLiteralControl = BuildCopyLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildCopyColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildCopyTemplate), Nothing)
        field.HeaderText = "Copy"
        Return field
    End Function

    ''' <summary>
    ''' Builds the same link as the copy column but without the Action parameter; for SchoolID 4 and
    ''' ClassID 17 it gives Class.aspx?sID=4&amp;ID=17.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildEditLiteral() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                <a href=""Class.aspx?sID=")
        literal.SetStaticString(1, "&ID=")
        literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf BindEditLiteral
        Return literal
    End Function

    Public Sub BindEditLiteral(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ClassID"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub BuildEditTemplate(container As Control)
        Dim literal As DataBoundLiteralControl = BuildEditLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildEditColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildEditTemplate), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    ''' <summary>
    ''' CommandName "Delete" makes the GridView raise RowDeleting, handled by grd_Delete, for the
    ''' clicked row. OnClientClick returns the confirm result, so choosing Cancel stops the
    ''' postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildDeleteLinkButton() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "lbtnDelete"
        link.OnClientClick = "return confirm('Sure you want to delete this?')"
        link.CommandName = "Delete"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return link
    End Function

    ''' <summary>
    ''' Each row gets its own lbtnDelete link; the row's naming container keeps the repeated ID
    ''' unique on the page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildDeleteTemplate(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim link As LinkButton = BuildDeleteLinkButton()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildDeleteColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDeleteTemplate), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' The order of the Add calls sets the column order, left to right, which runs from class name
    ''' to delete.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildGridColumns(columns As DataControlFieldCollection)
        Dim classNameColumn As BoundField = BuildClassNameColumn()
        columns.Add(classNameColumn)
        Dim classCategoryColumn As TemplateField = BuildClassCategoryColumn()
        columns.Add(classCategoryColumn)
        Dim programColumn As TemplateField = BuildProgramColumn()
        columns.Add(programColumn)
        Dim teacherColumn As TemplateField = BuildTeacherColumn()
        columns.Add(teacherColumn)
        Dim sortIndexColumn As BoundField = BuildSortIndexColumn()
        columns.Add(sortIndexColumn)
        Dim idFormatColumn As BoundField = BuildIDFormatColumn()
        columns.Add(idFormatColumn)
        Dim copyColumn As TemplateField = BuildCopyColumn()
        columns.Add(copyColumn)
        Dim editColumn As TemplateField = BuildEditColumn()
        columns.Add(editColumn)
        Dim deleteColumn As TemplateField = BuildDeleteColumn()
        columns.Add(deleteColumn)
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildGrd() As GridView
        Dim grid As New GridView()
        grd = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grd"
        ' Only the nine columns built below are shown, not one per field of the data source.
        grid.AutoGenerateColumns = False
        ' Keeps each row's ClassID in DataKeys, so grd_Delete can find the class to delete from
        ' the row index in its event arguments.
        grid.DataKeyNames = New String() {"ClassID"}
        grid.AllowPaging = True
        ' With 25 rows per page, 60 classes would show as pages of 25, 25 and 10. Pager clicks
        ' raise PageIndexChanging, which is handled by grd_PageIndexChanging.
        grid.PageSize = 25
        BuildGridColumns(grid.Columns)
        AddHandler grid.RowDeleting, AddressOf grd_Delete
        ' RowCreated fires for every row the grid creates, including header, footer and pager
        ' rows, on first binding and when rows are recreated on postback.
        AddHandler grid.RowCreated, AddressOf grd_OnRow
        AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
        Return grid
    End Function

    ''' <summary>
    ''' Runs when the master page instantiates the "mainContent" template. The order of
    ''' AddParsedSubObject calls is the render order, and the literals carry the table markup
    ''' between the controls.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildContent(container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim hiddenId As HiddenField = BuildHdnID()
        parser.AddParsedSubObject(hiddenId)
        ' The form table's header holds the page title label and the required-fields notice, and
        ' the body holds one row per input.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = BuildLbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = BuildLblInform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim titleLabel As Label = BuildLbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim classBox As TextBox = BuildTxtClass()
        parser.AddParsedSubObject(classBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim classValidator As RequiredFieldValidator = BuildRequiredFieldValidator1()
        parser.AddParsedSubObject(classValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim classCategoryLabel As Label = BuildLbClassCat()
        parser.AddParsedSubObject(classCategoryLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim classCategoryList As DropDownList = BuildDopClassCat()
        parser.AddParsedSubObject(classCategoryList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        Dim classCategoryValidator As RequiredFieldValidator = BuildRequiredFieldValidator2()
        parser.AddParsedSubObject(classCategoryValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim programLabel As Label = BuildLblProg()
        parser.AddParsedSubObject(programLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim programList As DropDownList = BuildDopProgram()
        parser.AddParsedSubObject(programList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim teacherLabel As Label = BuildLabel1()
        parser.AddParsedSubObject(teacherLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim teacherList As DropDownList = BuildDopTeacher()
        parser.AddParsedSubObject(teacherList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim teacherValidator As RequiredFieldValidator = BuildReqTeach()
        parser.AddParsedSubObject(teacherValidator)
        ' The acronym row's caption is plain markup, not a Label, so no inherited field refers to
        ' it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Acronym <em>For ID Generation</em>:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim idFormBox As TextBox = BuildTxtIDForm()
        parser.AddParsedSubObject(idFormBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Sort Index:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim sortIndexBox As TextBox = BuildTxtSIndex()
        parser.AddParsedSubObject(sortIndexBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim sortIndexValidator As RangeValidator = BuildRa()
        parser.AddParsedSubObject(sortIndexValidator)
        ' The spacer row and tfoot markup close the body; Save and Cancel sit together in the
        ' footer row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = BuildBtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates to default.aspx in the browser, so it
        ' causes no postback and runs no validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        ' The grid comes last, after a spacer paragraph, so it renders below the form.
        Dim grid As GridView = BuildGrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub BuildControlTree(page As myadministrator_setups_class_aspx)
        ' Set during FrameworkInitialize, which runs before PreInit; the framework accepts
        ' MasterPageFile only up to PreInit.
        page.MasterPageFile = "~/myAdministrator/iAdmin.master"
        page.MaintainScrollPositionOnPostBack = True
        page.Title = "Administrator: Classes"
        ' Runs before any content is built, so culture settings made by an override apply to later
        ' work, such as the CurrentCulture conversions in the grid binders.
        Me.InitializeCulture()
        ' Registers BuildContent for the master's "mainContent" placeholder; the content controls
        ' are created later, when the master instantiates the template, not at this point.
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildContent)))
        Dim parser As IParserAccessor = page
        ' The page's own direct children are whitespace only; all visible content comes through
        ' the master page and the content template.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' The base setup runs first, then the control tree is built and the file dependencies are
    ''' attached. ValidateInput is called last so it covers every later read of request data.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(fileDependencies)
        ' Turns on request validation: form, query string and cookie values are checked for
        ' markup-like input when first read, and reading a flagged value throws
        ' HttpRequestValidationException.
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value identifying this page type.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 299967827
    End Function

    ''' <summary>
    ''' Hands the request to the base page, which runs the full page lifecycle, including
    ''' FrameworkInitialize above.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Builds the control tree for the Exam Types setup page and wires its events to handlers inherited
' from myAdministrator_Setups_Exam. On each request FrameworkInitialize sets the master page and
' registers a content template for "mainContent". When that template is instantiated,
' __BuildControlContent1 emits literal HTML and calls one builder per server control in document
' order, and each builder stores its control in the matching inherited field. The form takes a
' class group, score type, exam type, marked-over value and sort index, which are checked in the
' "Validator" group when btnSave is clicked. Below the form, a GridView lists exam types with an
' edit link and a delete button on each row.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope>
Public Class myadministrator_setups_exam_aspx
    Inherits myAdministrator_Setups_Exam
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' The constructor fills these Shared fields the first time it runs, and every later instance
    ''' in the application reuses them. If two first requests run at once, both compute the same
    ''' values.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Stays Nothing and is handed to SetStringResourcePointer with offset 0 in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/Exam.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' The upper bound 3 gives four slots: the page markup, the master page, and the two
            ' code files.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/Exam.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/Exam.aspx.cs"
            ' The wrapped list is added to each instance in FrameworkInitialize, so a change to
            ' any of the four files makes ASP.NET rebuild this page.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30,000,000 is about 347 days (30,000,000 / 86,400). It
        ' is set on every construction, so it applies to each request this page serves.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlhdnExamTypeID() As HiddenField
        Dim ctrl As New HiddenField()
        ' The inherited field is assigned before any property is set, so the base class reaches
        ' this control through hdnExamTypeID.
        Me.hdnExamTypeID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnExamTypeID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlhdnPercnt() As HiddenField
        Dim ctrl As New HiddenField()
        Me.hdnPercnt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnPercnt"
        ' "0" is only the initial value. On a postback, the posted form value replaces it.
        ctrl.Value = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before ID and Text are set, so these assignments win over any skin
        ' values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Exam Types Setup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As New Label()
        Me.Label1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Class Group:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        ' Its empty Value matches RequiredFieldValidator4's default empty InitialValue, so leaving
        ' "-" selected fails validation.
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control2(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control3()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControldopClassGroup() As DropDownList
        Dim ctrl As New DropDownList()
        Me.dopClassGroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopClassGroup"
        ' Keeps "-" at index 0, ahead of the bound groups. Binding again without clearing Items
        ' appends every group a second time.
        ctrl.AppendDataBoundItems = True
        ' Every change of group posts back at once and raises dopClassGroup_SelectedIndexChanged.
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "Description"
        ctrl.DataValueField = "GroupID"
        ctrl.Width = New Unit(135.0, UnitType.Pixel)
        __BuildControl__control2(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClassGroup_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopClassGroup"
        ctrl.ErrorMessage = "Required"
        ' Shares the "Validator" group with btnSave and the other four validators, so a single
        ' click checks all five.
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        ' The "*" literal is the validator's content, so it is what shows beside the list.
        ' "Required" is used only where the ErrorMessage itself is displayed.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControllbTitle() As Label
        Dim ctrl As New Label()
        Me.lbTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "Score Type:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control4(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control5()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControldopScoreType() As DropDownList
        Dim ctrl As New DropDownList()
        Me.dopScoreType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopScoreType"
        ctrl.AppendDataBoundItems = True
        ' Like the class group list, each change of score type posts back and raises
        ' dopScoreType_SelectedIndexChanged.
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "ScoreType"
        ctrl.DataValueField = "ScoreTypeID"
        ctrl.Width = New Unit(135.0, UnitType.Pixel)
        __BuildControl__control4(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopScoreType_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "dopScoreType"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtExamType() As TextBox
        Dim ctrl As New TextBox()
        Me.txtExamType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' No length or format limit is set here. RequiredFieldValidator1 is the only check on this
        ' box.
        ctrl.ID = "txtExamType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ErrorMessage = "Required"
        ' RequiredFieldValidator trims the value before comparing it with the empty InitialValue,
        ' so input of only spaces counts as missing.
        ctrl.ControlToValidate = "txtExamType"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtPercentage() As TextBox
        Dim ctrl As New TextBox()
        Me.txtPercentage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPercentage"
        ' Only RequiredFieldValidator2 targets this box, so any non-blank text passes validation,
        ' numeric or not.
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ErrorMessage = "Required"
        ctrl.ControlToValidate = "txtPercentage"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControltxtSIndex() As TextBox
        Dim ctrl As New TextBox()
        Me.txtSIndex = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSIndex"
        ctrl.Width = New Unit(47.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlra() As RangeValidator
        Dim ctrl As New RangeValidator()
        Me.ra = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ra"
        ' The bounds are compared as integers, inclusive. "0" and "100" pass, "101" and "-1" fail,
        ' and "4.5" fails because it does not convert to Integer.
        ctrl.MaximumValue = "100"
        ctrl.MinimumValue = "0"
        ' RangeValidator skips empty input and no required validator targets txtSIndex, so a blank
        ' sort index passes validation.
        ctrl.ControlToValidate = "txtSIndex"
        ctrl.ErrorMessage = "Error"
        ctrl.Type = ValidationDataType.Integer
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Submit"
        ctrl.CssClass = "button"
        ' Clicking runs Page.Validate("Validator") before btnSave_Click. The Click event still
        ' fires when validation fails without client script, so the handler must check IsValid.
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control9() As DataBoundLiteralControl
        ' Two static strings and one bound string render as static 0, bound 0, static 1. Both
        ' statics are only whitespace, so the cell shows just the bound text.
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control9
        Return ctrl
    End Function

    Public Sub __DataBind__control9(sender As Object, e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' Page.Eval reads the data item at the top of the page's binding stack, which is the row
        ' being bound. The result of FieldNames.classGroup is converted with the current culture,
        ' and a Nothing result becomes an empty string.
        target.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.classGroup(Me.Eval("ClassGroupID")), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control8(__ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control9()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control7() As TemplateField
        Dim field As New TemplateField()
        ' The template is instantiated once per data row through __BuildControl__control8. The
        ' Nothing argument means no two-way bound values are extracted from it.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
        field.HeaderText = "Class Category"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control10() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Exam Type ID"
        ' ExamTypeID is shown as a visible column and is also the grid's data key.
        field.DataField = "ExamTypeID"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Exam type"
        field.DataField = "ExamType"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        field.HeaderText = "Marked Over"
        ' The Percentage data field is headed "Marked Over" to match the txtPercentage label on
        ' the form.
        field.DataField = "Percentage"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control13() As BoundField
        Dim field As New BoundField()
        field.DataField = "sortIndex"
        field.HeaderText = "Sort Index"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control16() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ' For a row whose ExamTypeID is 12, the output is <a href="Exam.aspx?ExamTypeID=12">. The
        ' relative link reloads this same page with the query string.
        ctrl.SetStaticString(0, vbCrLf & "    <a href=""Exam.aspx?ExamTypeID=")
        ctrl.SetStaticString(1, """>" & vbCrLf & "    <img src=""../../images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "    </a>" & vbCrLf & "    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control16
        Return ctrl
    End Function

    Public Sub __DataBind__control16(sender As Object, e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' DataBinder.Eval reads ExamTypeID by reflection from the row's DataItem, so any bound
        ' source must expose a member of that name.
        target.SetDataBoundString(0, Convert.ToString(DataBinder.Eval(container.DataItem, "ExamTypeID"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control15(__ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control16()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control14() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control19() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' If the dialog returns false, the click handler stops and no postback or delete happens.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' "Delete" makes the GridView raise RowDeleting, handled by grd_Delete. Each row is its
        ' own naming container, so the repeated ID "lbtnDelete" does not clash between rows.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        ' The image path is absolute and resolves only when the site is served under /velveRia.
        ' The edit icon uses a path relative to the page instead.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control18(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control19()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControl__control17() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControl__control6(__ctrl As DataControlFieldCollection)
        Dim categoryField As TemplateField = __BuildControl__control7()
        __ctrl.Add(categoryField)
        Dim idField As BoundField = __BuildControl__control10()
        __ctrl.Add(idField)
        Dim typeField As BoundField = __BuildControl__control11()
        __ctrl.Add(typeField)
        Dim percentField As BoundField = __BuildControl__control12()
        __ctrl.Add(percentField)
        Dim sortField As BoundField = __BuildControl__control13()
        __ctrl.Add(sortField)
        Dim editField As TemplateField = __BuildControl__control14()
        __ctrl.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control17()
        __ctrl.Add(deleteField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Function __BuildControlgrdExamTypes() As GridView
        Dim ctrl As New GridView()
        Me.grdExamTypes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdExamTypes"
        ' With generation off, only the seven columns above appear, whatever fields the data
        ' source holds.
        ctrl.AutoGenerateColumns = False
        Dim keys(0) As String
        keys(0) = "ExamTypeID"
        ' DataKeys(rowIndex).Value then yields that row's ExamTypeID. This is how a RowDeleting
        ' handler can find the record without a hidden column.
        ctrl.DataKeyNames = keys
        __BuildControl__control6(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf Me.grd_Delete
        ' RowCreated fires for header, footer and pager rows as well as data rows.
        AddHandler ctrl.RowCreated, AddressOf Me.grd_OnRow
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Both hidden fields render inside the content area, before the form table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim builtExamTypeID As HiddenField = __BuildControlhdnExamTypeID()
        parser.AddParsedSubObject(builtExamTypeID)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim builtPercent As HiddenField = __BuildControlhdnPercnt()
        parser.AddParsedSubObject(builtPercent)
        ' Markup is emitted as literal controls in document order. Moving a builder call moves
        ' where its control renders in the table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf &
            "    <thead>" & vbCrLf &
            "        <tr><th colspan=""2"">"))
        Dim builtTableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(builtTableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "        <tr><td colspan=""2"">"))
        Dim builtInformLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(builtInformLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf &
            "    </thead>" & vbCrLf &
            "    <tbody>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>"))
        Dim builtGroupLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(builtGroupLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim builtClassGroup As DropDownList = __BuildControldopClassGroup()
        parser.AddParsedSubObject(builtClassGroup)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim builtGroupValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(builtGroupValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "         </tr>       " & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>"))
        Dim builtTitleLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(builtTitleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim builtScoreType As DropDownList = __BuildControldopScoreType()
        parser.AddParsedSubObject(builtScoreType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim builtScoreValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(builtScoreValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        " & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Exam Type</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "            "))
        Dim builtExamType As TextBox = __BuildControltxtExamType()
        parser.AddParsedSubObject(builtExamType)
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                "))
        Dim builtExamTypeValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(builtExamTypeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Marked Over:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "            "))
        Dim builtPercentage As TextBox = __BuildControltxtPercentage()
        parser.AddParsedSubObject(builtPercentage)
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                "))
        Dim builtPercentageValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(builtPercentageValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "                <td>Sort Index:</td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim builtSortIndex As TextBox = __BuildControltxtSIndex()
        parser.AddParsedSubObject(builtSortIndex)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim builtSortRange As RangeValidator = __BuildControlra()
        parser.AddParsedSubObject(builtSortRange)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "    </tbody>" & vbCrLf &
            "    <tfoot>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td colspan=""2"" align=""center"">" & vbCrLf &
            "            "))
        Dim builtSave As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(builtSave)
        ' Cancel is a plain HTML input that navigates on the client. It never posts back and
        ' triggers no validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            <input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "    </tfoot>" & vbCrLf &
            "</table>" & vbCrLf &
            " <p>&nbsp;</p>" & vbCrLf &
            "<hr />" & vbCrLf &
            "    "))
        ' The grid is placed after the form table, so the list of existing exam types appears
        ' below the entry fields.
        Dim builtGrid As GridView = __BuildControlgrdExamTypes()
        parser.AddParsedSubObject(builtGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Private Sub __BuildControlTree(__ctrl As myadministrator_setups_exam_aspx)
        ' MasterPageFile can only be changed before PreInit completes. FrameworkInitialize runs
        ' earlier, so setting it here is allowed.
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        __ctrl.Title = "Administrator: Exam Types"
        ' Culture is initialized before any content is built, so later culture-sensitive
        ' conversions such as the Convert.ToString calls in the bind handlers use it.
        Me.InitializeCulture()
        ' "mainContent" must match a ContentPlaceHolder ID in iAdmin.master, or the form has
        ' nowhere to render.
        Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Set before the tree is built so that any literal built from the string resource can read
        ' it.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation for form, query string and cookie values. Each collection is
        ' checked when it is first read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value for this page type. ASP.NET uses it when checking posted view state.
        Return -2025960750
    End Function

    <System.Diagnostics.DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        ' Adds nothing to the base Page pipeline, which runs the lifecycle that calls
        ' FrameworkInitialize and the event handlers wired above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

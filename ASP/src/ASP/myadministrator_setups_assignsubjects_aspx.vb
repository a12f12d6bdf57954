' Builds the control tree for an administrator page where a school year, teacher, class and
' subject are picked from dropdowns, saved with a button, and listed in a paged grid with copy,
' edit and delete actions per row. FrameworkInitialize calls __BuildControlTree, which attaches
' the page to its master and registers __BuildControlContent1 as the content for the master's
' mainContent placeholder. That content method then calls one builder per control, in the order
' the markup renders. Each builder stores its control in the matching field of the inherited base
' page and wires events to handlers the base page defines. The grid's cell text is filled during
' data binding by the __DataBind methods, which read the current row through Eval.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Serves the page as an HTTP handler. The control fields such as hdnID and dopSchoolYear, and
''' every event handler wired below, belong to the inherited base page, so this class only creates,
''' configures and connects them.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_assignsubjects_aspx
    Inherits Global.myAdministrator_Setups_AssignSubjects
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances in the application domain, so only the first page constructed
    ''' builds the dependency list; later instances reuse __fileDependencies as it stands.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the wrapped result of GetWrappedFileDependencies. FrameworkInitialize hands it to
    ''' AddWrappedFileDependencies on every request, tying each page instance to the four files
    ''' listed in the constructor.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set first, because the base page resolves relative paths such as the master page file
        ' against this app-relative location.
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/AssignSubjects.aspx"
        If Not __initialized Then
            ' Dim dependencies(3) gives an upper bound of 3, so the array holds four paths: the
            ' page markup, the master page and its code file, and the page's own code file.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/AssignSubjects.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
            dependencies(3) = "~/myAdministrator/Setups/AssignSubjects.aspx.vb"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 lets a single request run for roughly
        ' 347 days (30000000 / 86400) before the runtime would stop it.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        ' The field is assigned before any property is set, so base-page code reading hdnID gets
        ' this instance. Unlike the visible controls, no theme skin is applied to this hidden
        ' field.
        Dim ctrl As New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before Text is assigned, so any skin values are applied first
        ' and the explicit properties set afterwards take precedence. The later builders follow
        ' the same order.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Assign Subjects to teachers"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ' The text refers to the asterisks that the four RequiredFieldValidators render next to
        ' their dropdowns.
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbClassCat() As Label
        Dim ctrl As New Label()
        lbClassCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbClassCat"
        ' This label captions the school-year dropdown that follows it in the content, whatever
        ' its field name suggests.
        ctrl.Text = "School Year:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSchoolYearBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        ' Its value matches the RequiredFieldValidator's default InitialValue, so leaving this '-'
        ' entry selected counts as no choice and fails validation when Save is clicked.
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlSchoolYearItems(ByVal __ctrl As ListItemCollection)
        ' Adds exactly one placeholder item, which sits at index 0 before any data-bound years are
        ' appended.
        Dim item As ListItem = __BuildControlSchoolYearBlankItem()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopSchoolYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopSchoolYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSchoolYear"
        ' AppendDataBoundItems keeps the '-' placeholder when the base page binds years. Without
        ' it, binding would replace the list and drop the placeholder. Binding a second time
        ' appends the years again after the first set.
        ctrl.AppendDataBoundItems = True
        ' Bound rows must expose AcademicYear for the visible text and YearID for the value.
        ' YearID is also one of the grid's data keys.
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ' AutoPostBack submits the form as soon as the selection changes. On that postback,
        ' dopSchoolYear_SelectedIndexChanged in the base page runs. A dropdown's postback does not
        ' validate by default, so the required-field checks do not block it.
        ctrl.AutoPostBack = True
        __BuildControlSchoolYearItems(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopSchoolYear_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' ControlToValidate must match the ID set in __BuildControldopSchoolYear. Both controls
        ' live in the same content container, which acts as the naming container that the lookup
        ' by ID searches.
        ctrl.ControlToValidate = "dopSchoolYear"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ' Sharing the group 'Validator' with btnSave means only a Save click runs these four
        ' checks.
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        ' The '*' child becomes the validator's inline text, shown beside the dropdown when the
        ' check fails. ErrorMessage is only what a validation summary would list.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As Label
        Dim ctrl As New Label()
        Label2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Teacher:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTeacherBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTeacherItems(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControlTeacherBlankItem()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopTeacher() As DropDownList
        Dim ctrl As New DropDownList()
        dopTeacher = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTeacher"
        ' Same placeholder arrangement as the school-year list: the '-' item stays first and
        ' teachers are appended after it on binding.
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "TeacherName"
        ' Bound rows must expose TeacherName and TeacherID. At 250 px, this list is wider than the
        ' other three dropdowns.
        ctrl.DataValueField = "TeacherID"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        ctrl.AutoPostBack = True
        __BuildControlTeacherItems(ctrl.Items)
        ' Runs dopTeacher_SelectedIndexChanged in the base page on the automatic postback that a
        ' teacher change triggers.
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopTeacher_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ' Checks the teacher dropdown by ID in the same validation group, so Save is blocked while
        ' '-' is selected there.
        ctrl.ControlToValidate = "dopTeacher"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As New Label()
        Label1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Class:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlClassBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlClassItems(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControlClassBlankItem()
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
        ctrl.DataTextField = "ClassName"
        ' Bound rows must expose ClassName and ClassID. ClassID is also a grid data key.
        ctrl.DataValueField = "ClassID"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        ctrl.AutoPostBack = True
        __BuildControlClassItems(ctrl.Items)
        ' A class change posts back at once and reaches dopClass_SelectedIndexChanged in the base
        ' page.
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "dopClass"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel3() As Label
        Dim ctrl As New Label()
        Label3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label3"
        ctrl.Text = "Subject:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSubjectBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlSubjectItems(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControlSubjectBlankItem()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopSubject() As DropDownList
        ' Unlike the other three dropdowns, this one has neither AutoPostBack nor a
        ' SelectedIndexChanged handler. Choosing a subject therefore reaches the server only when
        ' Save posts the form. Items bind SubjectName for text and SubjectID for value.
        Dim ctrl As New DropDownList()
        dopSubject = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSubject"
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "SubjectName"
        ctrl.DataValueField = "SubjectID"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        __BuildControlSubjectItems(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ' Completes the set of four validators, one per dropdown, all in group 'Validator'.
        ctrl.ControlToValidate = "dopSubject"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Before btnSave_Click runs, the page validates group 'Validator' on the server as well as
        ' in the browser. The click handler still runs when validation fails unless it checks
        ' Page.IsValid.
        ctrl.ValidationGroup = "Validator"
        ' IAttributeAccessor writes the style attribute as given, rather than through the button's
        ' Style properties.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "height: 26px")
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNoLiteral() As DataBoundLiteralControl
        ' DataBoundLiteralControl(2, 1) holds two static strings and one bound string, rendered as
        ' static0, bound0, static1. Here the static parts are only the surrounding whitespace.
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                            ")
        ctrl.SetStaticString(1, vbCrLf & "                        ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindNoLiteral
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs when the row's template is data-bound. The cast throws InvalidCastException if the
    ''' binding container is not an IDataItemContainer; in this grid the container is a GridViewRow.
    ''' </summary>
    Public Sub __DataBindNoLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' DataItemIndex is the row's position in the whole data source, not on the current page,
        ' so numbering continues across pages. With the default page size of 10, the first row on
        ' page 2 has index 10 and shows '11'.
        literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlNoTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlNoLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlNoColumnItemStyle(ByVal __ctrl As TableItemStyle)
        ' Fixes only the item cells of the No column at 50 px; the header cell keeps its default
        ' width.
        __ctrl.Width = New Unit(50.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNoColumn() As TemplateField
        Dim field As New TemplateField()
        ' CompiledBindableTemplateBuilder calls __BuildControlNoTemplate once per row to create
        ' the cell's controls. The Nothing argument supplies no two-way value extraction, so these
        ' columns only display values.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlNoTemplate), Nothing)
        field.HeaderText = "No"
        __BuildControlNoColumnItemStyle(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlYearLiteral() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindYearLiteral
        Return ctrl
    End Function

    Public Sub __DataBindYearLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' MyBase.Eval reads YearID from the page's current data item, which is the row being
        ' bound. The raw key goes through FieldNames.SchYear, and the result is turned into text
        ' with the current culture. A Nothing result renders as an empty cell, because
        ' Convert.ToString returns an empty string for null.
        literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.SchYear(MyBase.Eval("YearID")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlYearTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlYearLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlYearColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlYearTemplate), Nothing)
        ' Only the header text is set; the cell content comes entirely from __DataBindYearLiteral.
        field.HeaderText = "School Year"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTeacherLiteral() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindTeacherLiteral
        Return ctrl
    End Function

    Public Sub __DataBindTeacherLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' Same pattern as the year cell: the row's TeacherID is passed to FieldNames.TeacherName,
        ' and the result is converted to text with the current culture.
        literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.TeacherName(MyBase.Eval("TeacherID")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTeacherTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlTeacherLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTeacherColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlTeacherTemplate), Nothing)
        field.HeaderText = "Teacher"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlClassLiteral() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindClassLiteral
        Return ctrl
    End Function

    Public Sub __DataBindClassLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' The row's ClassID goes through FieldNames.ClassName and is rendered in the Class column.
        literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.ClassName(MyBase.Eval("ClassID")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlClassTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlClassLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlClassColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlClassTemplate), Nothing)
        field.HeaderText = "Class"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSubjectLiteral() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindSubjectLiteral
        Return ctrl
    End Function

    Public Sub __DataBindSubjectLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' The key read here is CourseID, the same field the grid keeps as a data key and writes
        ' into the Copy and Edit links. No SubjectID is read from the row.
        literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.SubjectName(MyBase.Eval("CourseID")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlSubjectTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlSubjectLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSubjectColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlSubjectTemplate), Nothing)
        field.HeaderText = "Subject"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCopyLiteral() As DataBoundLiteralControl
        ' With four static strings and three bound strings, the output interleaves as static0,
        ' bound0, static1, bound1, static2, bound2, static3. The result is one anchor whose query
        ' string carries three row values.
        Dim ctrl As New DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                <a href=""AssignSubjects.aspx?Action=copy&ID=")
        ctrl.SetStaticString(1, "&Teacher_ID=")
        ctrl.SetStaticString(2, "&Course_ID=")
        ctrl.SetStaticString(3, """>" & vbCrLf & "                <img src=""/velveRia/images/gtk-edit.png"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindCopyLiteral
        Return ctrl
    End Function

    Public Sub __DataBindCopyLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' For a row with Id 5, TeacherID 12 and CourseID 3, the link becomes
        ' AssignSubjects.aspx?Action=copy&ID=5&Teacher_ID=12&Course_ID=3, a plain GET back to this
        ' same page.
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("TeacherID"), System.Globalization.CultureInfo.CurrentCulture))
        ' The index passed to SetDataBoundString picks the gap it fills. Swapping these indexes
        ' would put the values under the wrong query parameter names.
        literal.SetDataBoundString(2, Convert.ToString(MyBase.Eval("CourseID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlCopyTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlCopyLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCopyColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlCopyTemplate), Nothing)
        ' The Copy column takes its link from __DataBindCopyLiteral; it raises no grid command and
        ' no postback.
        field.HeaderText = "Copy"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlEditLiteral() As DataBoundLiteralControl
        ' Same shape as the Copy link. It differs only in lacking the Action=copy parameter and in
        ' its icon, so both links carry the same ID, Teacher_ID and Course_ID values.
        Dim ctrl As New DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                <a href=""AssignSubjects.aspx?ID=")
        ctrl.SetStaticString(1, "&Teacher_ID=")
        ctrl.SetStaticString(2, "&Course_ID=")
        ctrl.SetStaticString(3, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindEditLiteral
        Return ctrl
    End Function

    Public Sub __DataBindEditLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' For the same example row, this yields
        ' AssignSubjects.aspx?ID=5&Teacher_ID=12&Course_ID=3.
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("Id"), System.Globalization.CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("TeacherID"), System.Globalization.CultureInfo.CurrentCulture))
        literal.SetDataBoundString(2, Convert.ToString(MyBase.Eval("CourseID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlEditTemplate(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControlEditLiteral()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlEditColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlEditTemplate), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDeleteButton() As LinkButton
        ' The button is not stored in a field, since one is created per row. Repeating the ID
        ' lbtnDelete in every row is allowed because each GridViewRow is its own naming container.
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' The script returns the confirm result, so cancelling the dialog stops the postback
        ' entirely.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' The GridView recognizes the 'Delete' command name and raises RowDeleting for the clicked
        ' row, which grd_Delete handles.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlDeleteTemplate(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The whitespace literals before and after the button keep the cell's markup identical to
        ' the page source.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControlDeleteButton()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDeleteColumn() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlDeleteTemplate), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlGridColumns(ByVal __ctrl As DataControlFieldCollection)
        ' Columns are added in their left-to-right render order: No, School Year, Teacher, Class,
        ' Subject, Copy, Edit, Delete. Any code that reaches cells by index depends on this order.
        Dim noColumn As TemplateField = __BuildControlNoColumn()
        __ctrl.Add(noColumn)
        Dim yearColumn As TemplateField = __BuildControlYearColumn()
        __ctrl.Add(yearColumn)
        Dim teacherColumn As TemplateField = __BuildControlTeacherColumn()
        __ctrl.Add(teacherColumn)
        Dim classColumn As TemplateField = __BuildControlClassColumn()
        __ctrl.Add(classColumn)
        Dim subjectColumn As TemplateField = __BuildControlSubjectColumn()
        __ctrl.Add(subjectColumn)
        Dim copyColumn As TemplateField = __BuildControlCopyColumn()
        __ctrl.Add(copyColumn)
        Dim editColumn As TemplateField = __BuildControlEditColumn()
        __ctrl.Add(editColumn)
        Dim deleteColumn As TemplateField = __BuildControlDeleteColumn()
        __ctrl.Add(deleteColumn)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' With AutoGenerateColumns off, only the eight template columns appear, whatever fields
        ' the data has.
        ctrl.AutoGenerateColumns = False
        ' keyNames(4) has five slots. DataKeyNames makes the grid keep these five values per row
        ' in view state, so a Delete postback can read them from DataKeys or the event's Keys
        ' without rebinding. Every bound row must expose all five fields, or binding throws.
        Dim keyNames(4) As String
        keyNames(0) = "Id"
        keyNames(1) = "CourseID"
        keyNames(2) = "TeacherID"
        keyNames(3) = "YearID"
        keyNames(4) = "ClassID"
        ctrl.DataKeyNames = keyNames
        ' No DataSourceID is set, so paging works only through the PageIndexChanging event wired
        ' below, handled by grd_PageIndexChanging in the base page.
        ctrl.AllowPaging = True
        __BuildControlGridColumns(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        ' RowCreated fires for every row type, including header, footer and pager rows. It fires
        ' both when data is bound and when rows are rebuilt from view state on postback.
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Runs when the master page instantiates the mainContent placeholder. Controls and HTML
        ' literals are added in the sequence they render, so reordering these calls moves controls
        ' within the table. Every control here shares the content container as naming container.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim hiddenId As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenId)
        ' Opens the form table; the literals that follow close each cell and row around the
        ' labels, dropdowns and validators.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>            " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim schoolYearLabel As Label = __BuildControllbClassCat()
        parser.AddParsedSubObject(schoolYearLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim schoolYearList As DropDownList = __BuildControldopSchoolYear()
        parser.AddParsedSubObject(schoolYearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim schoolYearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(schoolYearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim teacherLabel As Label = __BuildControlLabel2()
        parser.AddParsedSubObject(teacherLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim teacherList As DropDownList = __BuildControldopTeacher()
        parser.AddParsedSubObject(teacherList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim teacherValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(teacherValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim classLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(classLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim classList As DropDownList = __BuildControldopClass()
        parser.AddParsedSubObject(classList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(classValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim subjectLabel As Label = __BuildControlLabel3()
        parser.AddParsedSubObject(subjectLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim subjectList As DropDownList = __BuildControldopSubject()
        parser.AddParsedSubObject(subjectList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim subjectValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(subjectValidator)
        ' Closes the four input rows and a spacer row, then opens the footer cell that holds the
        ' Save and Cancel buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' The Cancel input is plain HTML rather than a server control. It moves the browser to
        ' default.aspx with no postback and no validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        ' The grid is added after the form table, so it renders below the Save and Cancel footer.
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_assignsubjects_aspx)
        ' The master page file must be set no later than PreInit; setting it afterwards throws.
        ' Building the tree during FrameworkInitialize satisfies that order.
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        ' Keeps the scroll position across the postbacks that the three auto-posting dropdowns and
        ' the grid actions cause.
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        ' Initializes the culture before content is registered. The grid's CurrentCulture
        ' conversions then follow whatever culture this sets for the request.
        Me.InitializeCulture()
        ' Only the template is registered here. __BuildControlContent1 runs later, when the master
        ' page is applied, so the dropdown and grid fields are not populated yet right after this
        ' line.
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        ' This whitespace-only literal is the sole direct child of the page; with a master page,
        ' content reaches the output only through content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base call comes first so the page is ready before its tree is built. The
        ' dependencies are attached next. ValidateInput then switches on request validation, which
        ' throws HttpRequestValidationException when form, query string or cookie values
        ' containing markup-like input are first read.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 369985058
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        ' Delegates straight to the base page, which runs the full page lifecycle for the request,
        ' including FrameworkInitialize above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

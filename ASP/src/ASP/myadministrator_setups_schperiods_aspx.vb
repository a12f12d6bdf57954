' Builds the School Year Setup page as a content page of iAdmin.master. FrameworkInitialize sets
' the string resource pointer, builds the control tree, records the file dependencies and turns on
' request validation, in that order. The main template lays out an entry form for a school year,
' abbreviation, current flag and grading-period count, followed by a GridView listing existing
' years with edit and delete columns. Each __BuildControl method creates one control, assigns it
' to the matching base-class field so code-behind handlers such as btnSave_Click, addNewTerm_Click
' and grd_Delete can reach it, and returns it so the caller adds it in markup order.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_schperiods_aspx
    Inherits myAdministrator_Setups_schPeriods
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances, so the dependency list below is built by the first page object
    ''' only and reused by every later request.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped form of the four dependency paths. FrameworkInitialize attaches it to
    ''' every instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/schPeriods.aspx"
        ' Only the first construction fills the shared fields. Later instances skip straight to
        ' the script timeout.
        If Not __initialized Then
            __stringResource = Nothing
            ' Dim dependencies(3) gives four slots, indexes 0 to 3. A change to any of these files
            ' invalidates the compiled page.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/schPeriods.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/schPeriods.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        ' The field is assigned before setup so the base class's hdnID is this same instance.
        ' Unlike the other controls here, no skin is applied to it.
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The hidden field is placed in the headContent template, not in the main form, so it sits
        ' inside the master's head placeholder.
        Dim hidden As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As Label = New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "School Year Setup"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As Label = New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As Label
        Dim ctrl As Label = New Label()
        lbTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "School Year:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtYear() As TextBox
        Dim ctrl As TextBox = New TextBox()
        ' Each builder stores its control in the base-class field first. Code-behind reads and
        ' writes these fields after the tree is built.
        txtYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtYear"
        ctrl.Width = New Unit(200, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ' ControlToValidate is matched by ID within the same naming container. A value that is
        ' empty or only spaces fails, because the trimmed input is compared with the empty initial
        ' value.
        ctrl.ControlToValidate = "txtYear"
        ctrl.ErrorMessage = "Required"
        ' The two validators and the Save button share the group "Validater". Only a control in
        ' that group triggers these checks.
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        ' The "*" child becomes the validator's displayed text, so an asterisk appears beside the
        ' box, while "Required" is kept as ErrorMessage.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblAbbr() As Label
        Dim ctrl As Label = New Label()
        lblAbbr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAbbr"
        ctrl.Text = "Abreviation:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAbbr() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAbbr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAbbr"
        ctrl.Width = New Unit(200, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblisCurrent() As Label
        Dim ctrl As Label = New Label()
        lblisCurrent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblisCurrent"
        ctrl.Text = "Current?:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Yes"
        ' The values are the strings "true" and "false", not Booleans. Code that reads
        ' SelectedValue gets one of these two strings.
        item.Value = "true"
        ' "Yes" is preselected, so a new year is marked current unless the user picks "No".
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "No"
        item.Value = "false"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control3()
        items.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control4()
        items.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradisCurrent() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        radisCurrent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radisCurrent"
        ' Horizontal layout puts Yes and No side by side in one table row.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblPer() As Label
        Dim ctrl As Label = New Label()
        lblPer = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPer"
        ctrl.Text = "Grading Periods"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPeriods() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtPeriods = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPeriods"
        ctrl.Width = New Unit(47, UnitType.Pixel)
        ' The box starts at 3 and is rendered disabled, so the user cannot edit it in the browser.
        ctrl.Text = "3"
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRangeValidator1() As RangeValidator
        Dim ctrl As RangeValidator = New RangeValidator()
        RangeValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RangeValidator1"
        ctrl.ControlToValidate = "txtPeriods"
        ctrl.ErrorMessage = "Integer required"
        ' The bounds are inclusive and compared as integers. "3" and "100" pass, "101" fails, and
        ' "2.5" fails the Integer type check. An empty box is not checked by a RangeValidator at
        ' all.
        ctrl.MaximumValue = "100"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Integer
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControladdNewTerm() As ImageButton
        Dim ctrl As ImageButton = New ImageButton()
        addNewTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "addNewTerm"
        ctrl.ImageUrl = "~/images/add.png"
        ' No ValidationGroup is set, so this click validates only the default group. The year and
        ' period validators are in "Validater", so they are not checked when a term is added.
        AddHandler ctrl.Click, AddressOf addNewTerm_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As Button = New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Being in "Validater" makes Save run both validators in the browser first. On the server,
        ' Page.IsValid reflects their results.
        ctrl.ValidationGroup = "Validater"
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As BoundField
        Dim field As BoundField = New BoundField()
        ' DataField must name a column or property of each bound row. A name missing from the data
        ' source makes binding throw.
        field.DataField = "AcademicYear"
        field.HeaderText = "School Year"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Abbrev"
        field.HeaderText = "Abbreviation"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "IsCurrent"
        field.HeaderText = "Is Current?"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As DataBoundLiteralControl
        ' Three static pieces and two bound slots are rendered interleaved: static 0, bound 0,
        ' static 1, bound 1, static 2.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                <a href=""schPeriods.aspx?sID=")
        literal.SetStaticString(1, "&ID=")
        ' The edit image links back to this same page with the row's keys in the query string. The
        ' image path is absolute from the site root.
        literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control11
        Return literal
    End Function

    ''' <summary>
    ''' Runs once for each grid row as it binds. Eval on the page resolves against that row's
    ''' current data item. For example, SchoolID 5 and YearID 12 render the link
    ''' "schPeriods.aspx?sID=5&amp;ID=12".
    ''' </summary>
    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
        ' Convert.ToString turns a null or DBNull value into an empty string, which leaves "sID="
        ' with nothing after it.
        target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("YearID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control11()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' Passing Nothing as the extract method makes the template one-way: values are shown but
        ' never read back into the grid.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Each row is its own naming container, so this repeated ID still yields a distinct client
        ' ID per row.
        ctrl.ID = "lbtnDelete"
        ' If the browser confirm returns false, the postback is cancelled and the row is not
        ' deleted.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' A button with the command name "Delete" makes the GridView raise RowDeleting for its
        ' row, which is wired to grd_Delete below.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control14()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal columns As DataControlFieldCollection)
        Dim yearField As BoundField = __BuildControl__control6()
        columns.Add(yearField)
        Dim abbrevField As BoundField = __BuildControl__control7()
        columns.Add(abbrevField)
        Dim currentField As BoundField = __BuildControl__control8()
        columns.Add(currentField)
        Dim editField As TemplateField = __BuildControl__control9()
        columns.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control12()
        columns.Add(deleteField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As GridView = New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' Because this is False, only the five columns defined above are shown, whatever the data
        ' source holds.
        ctrl.AutoGenerateColumns = False
        Dim grid As GridView = ctrl
        ' A one-element array makes YearID the row key. The grid keeps each row's key in view
        ' state, so grd_Delete can read it by row index. For example, deleting the third row uses
        ' DataKeys(2).
        Dim keyNames(0) As String
        keyNames(0) = "YearID"
        grid.DataKeyNames = keyNames
        __BuildControl__control5(ctrl.Columns)
        ' The delete link in every row routes here through its Delete command.
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' The form table is written as literal markup around each server control, in the exact
        ' order the controls should render.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim titleLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim yearBox As TextBox = __BuildControltxtYear()
        parser.AddParsedSubObject(yearBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim yearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim abbrLabel As Label = __BuildControllblAbbr()
        parser.AddParsedSubObject(abbrLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim abbrBox As TextBox = __BuildControltxtAbbr()
        parser.AddParsedSubObject(abbrBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                    <td>"))
        Dim currentLabel As Label = __BuildControllblisCurrent()
        parser.AddParsedSubObject(currentLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim currentList As RadioButtonList = __BuildControlradisCurrent()
        parser.AddParsedSubObject(currentList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "               </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim periodsLabel As Label = __BuildControllblPer()
        parser.AddParsedSubObject(periodsLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim periodsBox As TextBox = __BuildControltxtPeriods()
        parser.AddParsedSubObject(periodsBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim periodsValidator As RangeValidator = __BuildControlRangeValidator1()
        parser.AddParsedSubObject(periodsValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim addButton As ImageButton = __BuildControladdNewTerm()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that only navigates to default.aspx. It never posts back,
        ' so nothing entered is saved.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        ' The grid of existing years comes after the form table, outside it.
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As myadministrator_setups_schperiods_aspx)
        ' The master page must be set here, before content templates are added and before the Init
        ' stage. Setting it later throws.
        page.MasterPageFile = "~/myAdministrator/iAdmin.master"
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in
        ' iAdmin.master. ASP.NET throws if a content section names a placeholder the master lacks.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        ' Top-level literals outside the content sections are only whitespace.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer is set before the tree is built, because any resource-based literal reads
        ' from it during building.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Request validation makes form values that look like markup, for example in the year or
        ' abbreviation boxes, raise an error when they are read.
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value for this compiled page type.
        Return 671790539
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

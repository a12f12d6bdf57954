' Builds the control tree for the subject category setup page on top of
' myAdministrator_Setups_SubCat, and wires that base class's btnSave_Click, grd_Delete and
' grd_OnRow handlers. The constructor records the page path and, on the first construction only,
' the shared file dependency list. FrameworkInitialize then calls __BuildControlTree, which picks
' the master page and registers two content templates. Each template's build method creates the
' page's controls in markup order and stores each one in the matching base-class field for the
' page code to use. The grid shows four columns: two bound values, an edit link filled through
' Eval, and a delete link button.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_subcat_aspx
    Inherits myAdministrator_Setups_SubCat
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance. The constructor fills __fileDependencies only while this flag is
    ''' False, so later requests reuse the list built the first time.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Left as Nothing in the constructor and handed as-is to SetStringResourcePointer in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every construction, before the shared setup runs, so each page instance knows its
        ' own path under the application root.
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/SubCat.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' The upper bound is inclusive, so dependencies(3) holds four paths at indexes 0 to 3.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/SubCat.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/SubCat.aspx.cs"
            ' A change to any of the four listed files marks the cached page as out of date, and
            ' it is built again.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 is roughly 347 days.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As New HiddenField()
        ' The base-class field is assigned before any property is set, so the page code and the
        ' control tree hold the same HiddenField.
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        ' The container is the headContent placeholder's content. Children render in the order
        ' they are added.
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hidden As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ' The theme skin is applied before ID and Text are set, so the values given here take
        ' precedence over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Subject Category Setup"
        Return ctrl
    End Function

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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As Label
        Dim ctrl As New Label()
        lbTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "* Category:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCategory() As TextBox
        Dim ctrl As New TextBox()
        txtCategory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCategory"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreqCat() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqCat"
        ' Resolved by ID at validation time. It must keep matching the ID set in
        ' __BuildControltxtCategory, or validation throws.
        ctrl.ControlToValidate = "txtCategory"
        ctrl.ErrorMessage = "Required"
        ' No ValidationGroup is set here or on btnSave, so both belong to the default group, and
        ' Save checks this field.
        ctrl.SetFocusOnError = True
        Dim parser As IParserAccessor = ctrl
        ' The "*" child is what appears beside the text box. ErrorMessage is the text a validation
        ' summary would list.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblSort() As Label
        Dim ctrl As New Label()
        lblSort = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblSort"
        ctrl.Text = "Sort Index:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSort() As TextBox
        Dim ctrl As New TextBox()
        txtSort = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSort"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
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
        ' Button.CausesValidation defaults to True, so an empty category stops the postback on the
        ' client before this handler is reached.
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As BoundField
        Dim field As New BoundField()
        ' The grid's data source must have a Category column, or binding throws.
        field.DataField = "Category"
        field.HeaderText = "Category"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As BoundField
        Dim field As New BoundField()
        field.DataField = "SortIndex"
        field.HeaderText = "Sort Index"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As DataBoundLiteralControl
        ' Three static strings and two bound strings render alternately: static 0, bound 0, static
        ' 1, bound 1, static 2. For example, SchoolID 3 and SubCatID 9 give <a
        ' href="SubCat.aspx?sID=3&ID=9">.
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                <a href=""SubCat.aspx?sID=")
        literal.SetStaticString(1, "&ID=")
        literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control7
        Return literal
    End Function

    ''' <summary>
    ''' Runs once for each grid row as it data-binds. Eval reads from that row's current data item.
    ''' A DBNull field converts to an empty string, which leaves that query value blank in the link.
    ''' </summary>
    Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("SubCatID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control7()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As TemplateField
        Dim field As New TemplateField()
        ' Passing Nothing as the extractor makes this template one-way: values come in through
        ' Eval and are never read back.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' This ID repeats on every row. Each GridViewRow is its own naming container, so the
        ' rendered IDs are still unique.
        ctrl.ID = "lbtnDelete"
        ' If the user cancels the dialog, confirm returns false and the postback never starts.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' The GridView turns the command name "Delete" into a RowDeleting event for this row,
        ' which goes to grd_Delete.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control10()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal columns As DataControlFieldCollection)
        Dim categoryField As BoundField = __BuildControl__control3()
        columns.Add(categoryField)
        Dim sortField As BoundField = __BuildControl__control4()
        columns.Add(sortField)
        Dim editField As TemplateField = __BuildControl__control5()
        columns.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control8()
        columns.Add(deleteField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' Only the four declared columns are shown. Any other columns in the source are ignored.
        ctrl.AutoGenerateColumns = False
        Dim grid As GridView = ctrl
        Dim keys(0) As String
        keys(0) = "SubCatID"
        ' The grid keeps each row's SubCatID in view state, so grd_Delete can read the key through
        ' DataKeys. The data source must supply SubCatID.
        grid.DataKeyNames = keys
        __BuildControl__control2(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        ' RowCreated fires for every row, header and footer included. It also fires when rows are
        ' rebuilt from view state on a postback.
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' The literal markup and the controls alternate to build one HTML table, so moving a
        ' control changes which cell it lands in.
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
        Dim categoryBox As TextBox = __BuildControltxtCategory()
        parser.AddParsedSubObject(categoryBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim categoryValidator As RequiredFieldValidator = __BuildControlreqCat()
        parser.AddParsedSubObject(categoryValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim sortLabel As Label = __BuildControllblSort()
        parser.AddParsedSubObject(sortLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim sortBox As TextBox = __BuildControltxtSort()
        parser.AddParsedSubObject(sortBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' A plain HTML button that navigates to default.aspx in the browser. There is no postback,
        ' so no validator runs.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal container As myadministrator_setups_subcat_aspx)
        ' Must be set before the content templates are added. "headContent" and "mainContent" must
        ' match ContentPlaceHolder IDs in iAdmin.master.
        container.MasterPageFile = "~/myAdministrator/iAdmin.master"
        container.Title = "Untitled Page"
        ' Runs before any control exists, so culture-dependent conversions, such as the
        ' CurrentCulture calls in the grid binding, use the culture it sets.
        Me.InitializeCulture()
        ' The builders are only registered here. The master page calls them later to fill its
        ' placeholders.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Attaches the shared list built in the constructor to this instance.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation. After this, reading form or query values that contain
        ' markup-like input throws HttpRequestValidationException.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' View state checks compare this value, so it must stay the same between rendering the
        ' page and handling its postback.
        Return 408097069
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Hands the request to the base Page, which runs the full page lifecycle,
        ' FrameworkInitialize included.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Builds the Signatures.aspx page's control tree in code, as a subclass of the
' myAdministrator_Setups_Signatures code-behind class. The constructor fills shared state once:
' the string resource and the four file dependencies. FrameworkInitialize then sets the master
' page and registers two content templates. When the master page instantiates those templates,
' each builder creates one control, stores it in the matching base-class field, and the container
' methods add it between literal markup chunks. The main content holds a form for title,
' description, terminal-report choice and signature image upload. Below it is a GridView that
' lists signatures with image, edit and delete columns, and its events and button clicks are wired
' to base-class handlers.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Implementing IHttpHandler lets the runtime serve Signatures.aspx requests directly through this
''' type, and ProcessRequest passes them on to the Page pipeline.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myadministrator_setups_signatures_aspx
    Inherits Global.myAdministrator_Setups_Signatures
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Becomes True after the first instance fills the shared fields below, so later instances skip
    ''' that work.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Shared by all instances. It is handed to each page in FrameworkInitialize before any
    ''' resource-based literal is created.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped dependency list built once in the constructor and attached to every
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Set on each instance, because the runtime uses this path to resolve "~/" URLs and
        ' relative paths for the page.
        Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/Signatures.aspx"
        ' The check and the assignment at the end are not synchronized, so two first requests can
        ' both run this block; each writes the same values.
        If Not __initialized Then
            __stringResource = Nothing
            ' A bound of 3 gives four slots, 0 to 3. Adding a dependency means raising the bound
            ' and filling the new slot.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/Signatures.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/Signatures.aspx.cs"
            ' A change to any listed file, the page markup, the master page or either code file,
            ' invalidates this compiled page.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Runs on every instance, outside the shared block, so each request gets this timeout
        ' value.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As ScriptManager = New ScriptManager()
        ' The base-class field is assigned before the control is returned, so code-behind handlers
        ' can use ScriptManager1 by name once the head template has run.
        ScriptManager1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal container As Control)
        ' Fills the master's headContent placeholder. The order of AddParsedSubObject calls is the
        ' render order, with the whitespace literals kept between the ScriptManager and the hidden
        ' field.
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hiddenId As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllbTable() As Label
        Dim ctrl As Label = New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before ID and Text, so the values set afterwards win over any skin
        ' values for the same properties.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Signatures Setup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblinform() As Label
        Dim ctrl As Label = New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblTitle() As Label
        Dim ctrl As Label = New Label()
        lblTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTitle"
        ctrl.Text = "Title"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtTitle() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTitle"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' This refers to the textbox by its ID string. Renaming txtTitle without updating this
        ' makes the validator throw when it looks up its target.
        ctrl.ControlToValidate = "txtTitle"
        ctrl.ErrorMessage = "Required"
        ' The validator belongs to the "Validator" group, the same group btnSave uses, so only
        ' Save checks it. Upload and Cancel do not.
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        ' The "*" child content is what shows beside the field when the check fails. The
        ' "Required" ErrorMessage would only appear in a ValidationSummary.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblDesc() As Label
        Dim ctrl As Label = New Label()
        lblDesc = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDesc"
        ctrl.Text = "Description"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtDesc() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtDesc = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDesc"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ' This mirrors the title check for the description box, with the same group, so Save needs
        ' both boxes non-empty.
        ctrl.ControlToValidate = "txtDesc"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblReport() As Label
        Dim ctrl As Label = New Label()
        lblReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblReport"
        ctrl.Text = "Terminal Report?:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Yes"
        item.Value = "true"
        ' "Yes" starts selected, so a new signature is marked as a terminal report unless the user
        ' picks "No". The posted value is the string "true", not a Boolean.
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "No"
        item.Value = "false"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
        ' Items are added Yes then No, and that order is the left-to-right order shown by the
        ' horizontal list.
        Dim yesItem As ListItem = __BuildControl__control3()
        items.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control4()
        items.Add(noItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlradTermReport() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        radTermReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radTermReport"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' The items are added after RepeatDirection is set, and the order of these two steps does
        ' not affect rendering.
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlimgLogo() As Image
        Dim ctrl As Image = New Image()
        imgLogo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgLogo"
        ctrl.Visible = True
        ctrl.AlternateText = "Signature Image"
        ' The image shows this placeholder picture unless other code sets ImageUrl before render.
        ' The "~/" prefix resolves against the application root.
        ctrl.ImageUrl = "~/images/nologo.jpg"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnEdit() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        btnEdit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnEdit"
        ' The click is routed to btnEdit_Click in the base class. The link has no Text or child
        ' content set here.
        AddHandler ctrl.Click, AddressOf Me.btnEdit_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllogoUpload() As FileUpload
        Dim ctrl As FileUpload = New FileUpload()
        logoUpload = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "logoUpload"
        ' Fixes the file picker's width at 230 CSS pixels in the rendered input.
        ctrl.Width = New Unit(230.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnLoad() As Button
        Dim ctrl As Button = New Button()
        btnLoad = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnLoad"
        ctrl.Text = "Upload"
        ctrl.CssClass = "button"
        ' Upload has no ValidationGroup, so it validates only the default group. The title and
        ' description checks, being in "Validator", do not block an upload.
        AddHandler ctrl.Click, AddressOf Me.btnLoad_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnCanLogo() As Button
        Dim ctrl As Button = New Button()
        btnCanLogo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCanLogo"
        ctrl.Text = "Cancel"
        ctrl.CssClass = "button"
        ' Like Upload, this button is outside the "Validator" group and posts back to
        ' btnCanLogo_Click without running the required-field checks.
        AddHandler ctrl.Click, AddressOf Me.btnCanLogo_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As Button = New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Save posts back only when both required fields pass in the "Validator" group; the server
        ' still runs btnSave_Click, where Page.IsValid reflects the result.
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As BoundField
        Dim field As BoundField = New BoundField()
        ' DataField must name a column in the grid's data source, or binding throws. The text is
        ' shown HTML-encoded by default.
        field.DataField = "Title"
        field.HeaderText = "Title"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Descr"
        field.HeaderText = "Description"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "TerminalReport"
        field.HeaderText = "Terminal Report"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As DataBoundLiteralControl
        ' Two static pieces and one bound value render as static0, SignID, static1. For example,
        ' SignID 7 gives <img src="ShowSignature.aspx?ID=7" alt="Signature Image" />.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "              <img src=""ShowSignature.aspx?ID=")
        literal.SetStaticString(1, """ alt=""Signature Image"" />             " & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control11
        Return literal
    End Function

    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim dataContainer As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' Page.Eval reads the data item of the row currently being bound. A DBNull converts to an
        ' empty string, which would leave ID= empty in the image URL.
        literal.SetDataBoundString(0, System.Convert.ToString(Me.Eval("SignID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control11()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As TemplateField
        Dim field As TemplateField = New TemplateField()
        ' Passing Nothing as the extract method makes this column one-way. The template renders
        ' Eval values, and nothing is read back for updates.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10), Nothing)
        field.HeaderText = "Signature"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        ' Three static pieces and two bound values interleave as static0, SchoolID, static1,
        ' SignID, static2. For example, SchoolID 3 and SignID 12 give
        ' href="Signatures.aspx?sID=3&ID=12".
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                <a href=""Signatures.aspx?sID=")
        literal.SetStaticString(1, "&ID=")
        literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control14
        Return literal
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim dataContainer As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        ' Index 0 fills the sID query value and index 1 fills ID, matching the gaps after static0
        ' and static1.
        literal.SetDataBoundString(0, System.Convert.ToString(Me.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, System.Convert.ToString(Me.Eval("SignID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control13(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control14()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' confirm returns false when the user cancels, which stops the postback, so RowDeleting is
        ' never raised for that click.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' Inside a GridView row, the "Delete" command makes the grid raise RowDeleting with the
        ' clicked row's index in the event args.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control17()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal columns As DataControlFieldCollection)
        ' Columns render in the order added: Title, Description, Terminal Report, Signature, Edit,
        ' Delete.
        Dim titleField As BoundField = __BuildControl__control6()
        columns.Add(titleField)
        Dim descriptionField As BoundField = __BuildControl__control7()
        columns.Add(descriptionField)
        Dim terminalReportField As BoundField = __BuildControl__control8()
        columns.Add(terminalReportField)
        Dim signatureField As TemplateField = __BuildControl__control9()
        columns.Add(signatureField)
        Dim editField As TemplateField = __BuildControl__control12()
        columns.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control15()
        columns.Add(deleteField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As GridView = New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' With automatic columns off, only the six fields above appear, whatever other fields the
        ' data source returns.
        ctrl.AutoGenerateColumns = False
        Dim grid As GridView = ctrl
        Dim keyNames(0) As String
        ' Each row's SignID is kept in DataKeys, so grd_Delete can find the record from the row
        ' index. A data source without SignID makes binding throw.
        keyNames(0) = "SignID"
        grid.DataKeyNames = keyNames
        __BuildControl__control5(ctrl.Columns)
        ' No data source control is attached here, so rows and deletes depend on the base class
        ' binding the grid and handling grd_Delete.
        AddHandler ctrl.RowDeleting, AddressOf Me.grd_Delete
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' Fills the master's mainContent placeholder. Literal HTML chunks and controls alternate,
        ' and the call order is exactly the rendered markup order.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim titleLabel As Label = __BuildControllblTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim titleBox As TextBox = __BuildControltxtTitle()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
        Dim titleValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(titleValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim descLabel As Label = __BuildControllblDesc()
        parser.AddParsedSubObject(descLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim descBox As TextBox = __BuildControltxtDesc()
        parser.AddParsedSubObject(descBox)
        parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
        Dim descValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(descValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                    <td>"))
        Dim reportLabel As Label = __BuildControllblReport()
        parser.AddParsedSubObject(reportLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim termReportList As RadioButtonList = __BuildControlradTermReport()
        parser.AddParsedSubObject(termReportList)
        ' This adds a slice, given as offset and length, of the page's string resource as literal
        ' markup. A second slice follows the logo image.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(117459, 735, True))
        Dim logoImage As Image = __BuildControlimgLogo()
        parser.AddParsedSubObject(logoImage)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(118194, 388, True))
        Dim editButton As LinkButton = __BuildControlbtnEdit()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
        Dim upload As FileUpload = __BuildControllogoUpload()
        parser.AddParsedSubObject(upload)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim loadButton As Button = __BuildControlbtnLoad()
        parser.AddParsedSubObject(loadButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim cancelLogoButton As Button = __BuildControlbtnCanLogo()
        parser.AddParsedSubObject(cancelLogoButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "     </table>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML input, so it navigates to default.aspx on the client with no
        ' postback and no validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal page As myadministrator_setups_signatures_aspx)
        ' The master page has to be chosen while the tree is built, because it cannot be changed
        ' after PreInit.
        page.MasterPageFile = "~/myAdministrator/iAdmin.master"
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The names "headContent" and "mainContent" must equal ContentPlaceHolder IDs in
        ' iAdmin.master, or the content is not placed.
        Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Set before the tree is built so the resource-based literals in the main content can read
        ' their slices when the template runs.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' This turns on request validation. Form, query string and cookie values are checked when
        ' first read, and markup-like input throws at that point.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' This fixed value identifies the page type in view-state checks. Changing it makes view
        ' state from pages rendered earlier fail validation.
        Return -1844451134
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' This delegates straight to Page.ProcessRequest, which runs the whole page life cycle for
        ' this request.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Builds the control tree of the Behavioral Remarks setup page at runtime on top of its
' code-behind base class, assigning each named control to the inherited field of the same name as
' it is created. The constructor records the page's virtual path and, on first construction, loads
' the shared string resource and the four file dependencies. FrameworkInitialize then applies
' those and calls BuildControlTree, which hands the master page two content templates. The
' mainContent template lays out a form (remark type drop-down, remark text, default Yes/No choice,
' Save button tied to one validation group) above a GridView of existing remarks whose row
' templates fill in RemarkID and DetailID during data binding. The handlers wired here
' (dopRemarkType_SelectedIndexChanged, btnSave_Click, grd_Delete) are not defined in this class,
' so they come from the base class.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
Public Class myadministrator_setups_behavioral_rmks_aspx
    Inherits Global.myAdministrator_School_Behavioral_rmks

    ''' <summary>
    ''' Shared across all instances, so the resource and dependency setup in the constructor runs on
    ''' the first construction only, not on every request.
    ''' </summary>
    Private Shared initialized As Boolean
    ''' <summary>
    ''' Filled once by ReadStringResource and handed to SetStringResourcePointer in every
    ''' FrameworkInitialize call.
    ''' </summary>
    Private Shared stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths; AddWrappedFileDependencies attaches it to each
    ''' page instance so changes to those files are tracked for this page.
    ''' </summary>
    Private Shared fileDependencies As Object

    ''' <summary>
    ''' A new page object is built per request; AppRelativeVirtualPath is set every time, while the
    ''' shared fields are filled only while initialized is False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        AppRelativeVirtualPath = "~/myAdministrator/Setups/Behavioral_rmks.aspx"
        If Not initialized Then
            stringResource = ReadStringResource()
            ' Dim dependencies(3) declares four elements, indices 0 to 3, matching the four
            ' assignments below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/Behavioral_rmks.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
            dependencies(3) = "~/myAdministrator/Setups/Behavioral_rmks.aspx.vb"
            fileDependencies = GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Each Build function for a named control follows one pattern: create it, store it in the
    ''' inherited field before anything else so code-behind can reach it, point TemplateControl at
    ''' this page, then set the ID used for state and lookup.
    ''' </summary>
    Private Function BuildScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    Private Function BuildHdnID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the master page's headContent placeholder; the order of AddParsedSubObject calls is
    ''' the render order, and the literals carry the markup's whitespace.
    ''' </summary>
    Private Sub BuildHeadContent(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim scriptManager As ScriptManager = BuildScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hidden As HiddenField = BuildHdnID()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    Private Function BuildLbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ' The page's stylesheet theme is applied before the properties set below, so explicitly
        ' set values such as Text win over any skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Behavioral Remarks Setup"
        Return ctrl
    End Function

    Private Function BuildLblInform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    Private Function BuildLbClassCat() As Label
        Dim ctrl As New Label()
        lbClassCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbClassCat"
        ctrl.Text = "Remark Type:"
        Return ctrl
    End Function

    ''' <summary>
    ''' The "-" item with an empty value is the only static item; RequiredFieldValidator2 keeps its
    ''' default empty InitialValue, so leaving "-" selected fails validation.
    ''' </summary>
    Private Function BuildRemarkTypeEmptyItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    Private Sub BuildRemarkTypeItems(ByVal items As ListItemCollection)
        Dim emptyItem As ListItem = BuildRemarkTypeEmptyItem()
        items.Add(emptyItem)
    End Sub

    Private Function BuildDopRemarkType() As DropDownList
        Dim ctrl As New DropDownList()
        dopRemarkType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopRemarkType"
        ' AppendDataBoundItems keeps the "-" item when the list is data-bound, adding the
        ' RemarkName/RemarkID rows after it instead of replacing it.
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "RemarkName"
        ctrl.DataValueField = "RemarkID"
        ctrl.Width = New Unit(225.0R, UnitType.Pixel)
        ' Each selection change posts back at once and raises SelectedIndexChanged on the server.
        ctrl.AutoPostBack = True
        BuildRemarkTypeItems(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopRemarkType_SelectedIndexChanged
        Return ctrl
    End Function

    Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' ControlToValidate is matched by ID string, so it must equal the ID set in
        ' BuildDopRemarkType; renaming one without the other fails only at runtime.
        ctrl.ControlToValidate = "dopRemarkType"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        ' The "*" literal is the validator's inner content, shown beside the field in place of
        ' ErrorMessage.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    Private Function BuildLblRemark() As Label
        Dim ctrl As New Label()
        lblRemark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblRemark"
        ctrl.Text = "Remark"
        Return ctrl
    End Function

    Private Function BuildTxtRemark() As TextBox
        Dim ctrl As New TextBox()
        txtRemark = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRemark"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    Private Function BuildRequiredFieldValidator5() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator5"
        ' Points at txtRemark by ID, so an empty or unchanged-from-empty remark blocks the Save
        ' click.
        ctrl.ControlToValidate = "txtRemark"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    Private Function BuildLblDef() As Label
        Dim ctrl As New Label()
        lblDef = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDef"
        ctrl.Text = "Default?:"
        Return ctrl
    End Function

    Private Function BuildDefaultYesItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Yes"
        item.Value = "true"
        Return item
    End Function

    Private Function BuildDefaultNoItem() As ListItem
        Dim item As New ListItem()
        item.Text = "No"
        item.Value = "false"
        ' No is preselected, so a fresh form submits "false" unless Yes is chosen.
        item.Selected = True
        Return item
    End Function

    Private Sub BuildRadDefaultItems(ByVal items As ListItemCollection)
        Dim yesItem As ListItem = BuildDefaultYesItem()
        items.Add(yesItem)
        Dim noItem As ListItem = BuildDefaultNoItem()
        items.Add(noItem)
    End Sub

    Private Function BuildRadDefault() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radDefault = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radDefault"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        BuildRadDefaultItems(ctrl.Items)
        Return ctrl
    End Function

    Private Function BuildBtnSave() As Button
        Dim ctrl As New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Only validators in group "Validator" run on this click, which in this page are the two
        ' required-field validators.
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    Private Function BuildRemarkTypeLiteral() As DataBoundLiteralControl
        ' Two static strings around one bound slot; rendering gives static 0, then bound 0, then
        ' static 1.
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf DataBindRemarkTypeLiteral
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs on each row's DataBinding; Eval reads RemarkID from the current row's data item, passes
    ''' it to the RemarkName helper, and converts the result to the string placed in slot 0.
    ''' </summary>
    Public Sub DataBindRemarkTypeLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim dataItemContainer As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.RemarkName(Eval("RemarkID")), CultureInfo.CurrentCulture))
    End Sub

    Private Sub BuildRemarkTypeTemplate(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = BuildRemarkTypeLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    Private Function BuildRemarkTypeField() As TemplateField
        Dim field As New TemplateField()
        ' The builder runs BuildRemarkTypeTemplate once per data row; the Nothing argument gives
        ' the template no two-way extraction method.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRemarkTypeTemplate), Nothing)
        field.HeaderText = "Remark Type"
        Return field
    End Function

    Private Function BuildRemarkField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Remark"
        field.HeaderText = "Remark"
        Return field
    End Function

    Private Function BuildDefaultField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Defaultflg"
        field.HeaderText = "Default"
        Return field
    End Function

    Private Function BuildEditLiteral() As DataBoundLiteralControl
        ' Three static strings and two bound slots produce static 0, RemarkID, static 1, DetailID,
        ' static 2; for RemarkID 4 and DetailID 17 the link points to
        ' Behavioral_rmks.aspx?RemarkID=4&ID=17.
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                <a href=""Behavioral_rmks.aspx?RemarkID=")
        ctrl.SetStaticString(1, "&ID=")
        ctrl.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler ctrl.DataBinding, AddressOf DataBindEditLiteral
        Return ctrl
    End Function

    Public Sub DataBindEditLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim dataItemContainer As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(Eval("RemarkID"), CultureInfo.CurrentCulture))
        ' Both values come from the same data item, so each link pairs a row's remark type with
        ' that row's own DetailID.
        target.SetDataBoundString(1, Convert.ToString(Eval("DetailID"), CultureInfo.CurrentCulture))
    End Sub

    Private Sub BuildEditTemplate(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = BuildEditLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    Private Function BuildEditField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildEditTemplate), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    Private Function BuildDeleteButton() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Each row gets a button with this same ID; the row's naming container keeps the rendered
        ' IDs distinct.
        ctrl.ID = "lbtnDelete"
        ' When the browser's confirm dialog returns false the click is cancelled; otherwise it
        ' posts back.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' CommandName "Delete" makes the GridView raise RowDeleting for the containing row, which
        ' is routed to grd_Delete.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    Private Sub BuildDeleteTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = BuildDeleteButton()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    Private Function BuildDeleteField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDeleteTemplate), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' The order of Add calls is the column order: type, remark, default, edit, delete.
    ''' </summary>
    Private Sub BuildGridColumns(ByVal columns As DataControlFieldCollection)
        Dim remarkTypeField As TemplateField = BuildRemarkTypeField()
        columns.Add(remarkTypeField)
        Dim remarkField As BoundField = BuildRemarkField()
        columns.Add(remarkField)
        Dim defaultField As BoundField = BuildDefaultField()
        columns.Add(defaultField)
        Dim editField As TemplateField = BuildEditField()
        columns.Add(editField)
        Dim deleteField As TemplateField = BuildDeleteField()
        columns.Add(deleteField)
    End Sub

    Private Function BuildGrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' With column generation off, only the five columns from BuildGridColumns appear, whatever
        ' fields the data source has.
        ctrl.AutoGenerateColumns = False
        ' DetailID is stored as each row's key, so the delete handler can read the row's key from
        ' DataKeys or the event's Keys without a visible column.
        Dim keyNames(0) As String
        keyNames(0) = "DetailID"
        ctrl.DataKeyNames = keyNames
        BuildGridColumns(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        Return ctrl
    End Function

    ''' <summary>
    ''' Static HTML literals are interleaved with server controls in document order, so moving a
    ''' control means moving the literal fragments around it as well.
    ''' </summary>
    Private Sub BuildMainContent(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = BuildLbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = BuildLblInform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "           <tr>" & vbCrLf & "                <td>"))
        Dim classCatLabel As Label = BuildLbClassCat()
        parser.AddParsedSubObject(classCatLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim remarkTypeList As DropDownList = BuildDopRemarkType()
        parser.AddParsedSubObject(remarkTypeList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        Dim remarkTypeValidator As RequiredFieldValidator = BuildRequiredFieldValidator2()
        parser.AddParsedSubObject(remarkTypeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>            " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim remarkLabel As Label = BuildLblRemark()
        parser.AddParsedSubObject(remarkLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim remarkBox As TextBox = BuildTxtRemark()
        parser.AddParsedSubObject(remarkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim remarkValidator As RequiredFieldValidator = BuildRequiredFieldValidator5()
        parser.AddParsedSubObject(remarkValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                    <td>"))
        Dim defaultLabel As Label = BuildLblDef()
        parser.AddParsedSubObject(defaultLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim defaultList As RadioButtonList = BuildRadDefault()
        parser.AddParsedSubObject(defaultList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "               </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = BuildBtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is plain HTML, not a server control, so it navigates to default.aspx in the
        ' browser without posting back or validating.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = BuildGrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' MasterPageFile can only be set this early in the lifecycle; the two content templates are
    ''' registered by placeholder ID and instantiated into the master's matching placeholders.
    ''' </summary>
    Private Sub BuildControlTree(ByVal page As myadministrator_setups_behavioral_rmks_aspx)
        page.MasterPageFile = "~/myAdministrator/iAdmin.master"
        page.MaintainScrollPositionOnPostBack = True
        page.Title = "Untitled Page"
        ' Called before any template content is built, so culture-sensitive work later in the
        ' request, such as the CurrentCulture conversions in the binding methods, sees the culture
        ' it sets.
        Me.InitializeCulture()
        AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
        AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' The order is base setup, string resource, control tree, file dependencies, then input
    ''' validation.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
        AddWrappedFileDependencies(fileDependencies)
        ' Marks the request's input collections for validation, so suspicious form, query or
        ' cookie values throw when they are first read, not here.
        Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        Return -1774600445
    End Function

    ''' <summary>
    ''' Only delegates to the base class, which runs the page lifecycle, including
    ''' FrameworkInitialize.
    ''' </summary>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

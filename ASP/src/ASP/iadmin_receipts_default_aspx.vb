' Builds the receipt-template admin page at request time. The page has a form for a template's
' name, receipt path, itemized path, two preview images with upload and clear buttons, dimension,
' a fee flag and notes, followed by a grid of saved templates. FrameworkInitialize calls
' __BuildControlTree, which registers two content templates. Their builder methods create each
' control, store it in the matching inherited field, wire its events to inherited handlers, and
' append it between literal HTML in render order. The constructor builds the shared
' file-dependency list once, and every request attaches it. Grid cells use templates whose
' data-binding handlers write each row's ID into image and link URLs.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' All per-request state lives in the inherited control fields that the builder methods fill.
    ''' The only state kept across instances is the two Shared fields below.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_receipts_default_aspx
        Inherits iAdmin_Receipts_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Stays False until the first instance finishes its constructor. Later instances see True
        ''' and skip rebuilding the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the result of GetWrappedFileDependencies. FrameworkInitialize hands it to
        ''' AddWrappedFileDependencies on every request, and the constructor always runs first, so
        ''' it is filled before that use.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs for each new page instance. The virtual path and script timeout are per instance,
        ''' while the dependency block runs only on the first construction.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Receipts/Default.aspx"
            If Not __initialized Then
                ' An upper bound of 3 gives four slots: the page markup, the master page and the
                ' two code files listed below.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Receipts/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Receipts/Default.aspx.cs"
                ' The wrapped form is what AddWrappedFileDependencies takes later, so the raw
                ' array is not kept.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30,000,000 allows about 347 days (30,000,000 /
            ' 86,400 ≈ 347.2). It sits outside the one-time block, so every instance sets it
            ' again.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Stores the new hidden field in the inherited hdnID field before returning, so inherited
        ''' code can reach it once the head content has been instantiated.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the headContent body: the hidden field between two line breaks. Children render
        ''' in the order they are added through the parser.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Each control builder follows the same order: create the control, store it in the
        ''' inherited field, set TemplateControl, apply the theme skin, then set the ID and
        ''' properties. Properties assigned after ApplyStyleSheetSkin override any value the skin
        ''' supplied.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim ctrl As New TextBox()
            txtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            Return ctrl
        End Function

        ''' <summary>
        ''' Links to txtName only through the ID string, so changing that control's ID silently
        ''' breaks the check. The asterisk child becomes the validator's inline text, while
        ''' ErrorMessage is what a validation summary would list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlprogidReq() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            progidReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "progidReq"
            ctrl.ControlToValidate = "txtName"
            ctrl.ErrorMessage = "Template name is required."
            ctrl.ToolTip = "Template name is required."
            ' Group AddTemplate ties this validator to btnSave, the only button in that group.
            ' Other buttons do not trigger it.
            ctrl.ValidationGroup = "AddTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' The path box is fixed at 350 pixels, which also overrides any width from the skin. It is
        ''' checked only for being non-empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPath() As TextBox
            Dim ctrl As New TextBox()
            txtPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPath"
            ctrl.Width = New Unit(350.0, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Same pattern as progidReq, but it guards txtPath in the same AddTemplate group, so Add
        ''' is refused while the receipt path is blank.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlDeptReq() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            DeptReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DeptReq"
            ctrl.ControlToValidate = "txtPath"
            ctrl.ErrorMessage = "Receipt Path is required"
            ctrl.ToolTip = "Receipt Path is required."
            ctrl.ValidationGroup = "AddTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtitemizedPath() As TextBox
            Dim ctrl As New TextBox()
            txtitemizedPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtitemizedPath"
            ctrl.Width = New Unit(350.0, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Guards txtitemizedPath in group AddTemplate. With this one, all three text paths the Add
        ''' button needs are required.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlreqLink() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqLink = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqLink"
            ctrl.ControlToValidate = "txtitemizedPath"
            ctrl.ErrorMessage = "Path to Itemized receipt is required."
            ctrl.ToolTip = "Path to Itemized receipt is required."
            ctrl.ValidationGroup = "AddTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts with no ImageUrl. Any preview picture has to be set later by the inherited code,
        ''' such as the upload handlers.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlimgPreview() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            imgPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgPreview"
            Return ctrl
        End Function

        ''' <summary>
        ''' Upload control for the main preview image. Its posted file is only available in the
        ''' postback that the neighbouring Upload button triggers.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlfupmain() As FileUpload
            Dim ctrl As New FileUpload()
            fupmain = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "fupmain"
            Return ctrl
        End Function

        ''' <summary>
        ''' Has no ValidationGroup, so a click validates the empty group. None of the three required
        ''' validators belong to that group, so an upload can post while name and paths are still
        ''' blank.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnUpload() As Button
            Dim ctrl As New Button()
            btnUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnUpload"
            ctrl.Text = "Upload"
            ctrl.CssClass = "button"
            ' Click goes to the inherited btnUpload_Click. The handler is attached at build time
            ' on each request, so it fires on the postback too.
            AddHandler ctrl.Click, AddressOf Me.btnUpload_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Also validates only the empty group, so clearing the preview never waits on the required
        ''' fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As Button
            Dim ctrl As New Button()
            btnClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClear"
            ctrl.Text = "Clear"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf Me.btnClear_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Itemized counterpart of imgPreview. It also starts with no image URL.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlimgItemizedPreview() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            imgItemizedPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgItemizedPreview"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlfupItemized() As FileUpload
            Dim ctrl As New FileUpload()
            fupItemized = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "fupItemized"
            Return ctrl
        End Function

        ''' <summary>
        ''' Same role as btnUpload but for the itemized image, with a fixed 57-pixel width. It also
        ''' posts without running the AddTemplate validators.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnItemizedUpload() As Button
            Dim ctrl As New Button()
            btnItemizedUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnItemizedUpload"
            ctrl.Text = "Upload"
            ctrl.Width = New Unit(57.0, UnitType.Pixel)
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf Me.btnItemizedUpload_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnItemizedClear() As Button
            Dim ctrl As New Button()
            btnItemizedClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnItemizedClear"
            ctrl.Text = "Clear"
            ctrl.CssClass = "button"
            ' The style goes in as a raw attribute through IAttributeAccessor, so it is written
            ' exactly as given instead of through the Height property.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 26px")
            AddHandler ctrl.Click, AddressOf Me.btnItemizedClear_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Dimension has no validator, so an empty value reaches the save handler unchecked.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDimension() As TextBox
            Dim ctrl As New TextBox()
            txtDimension = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDimension"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "For Fees?:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Yes carries the string value "true" and starts selected, so a fresh form defaults to
        ''' fees.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "true"
            item.Selected = True
            Return item
        End Function

        ''' <summary>
        ''' The No item's value is the string "false"; the handler receives the text, not a Boolean.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        ''' <summary>
        ''' Adds Yes before No. List order is display order, so Yes is index 0 and No is index 1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control3()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control4()
            __ctrl.Add(noItem)
        End Sub

        ''' <summary>
        ''' Laid out horizontally and starts with Yes selected. Because one option is always chosen
        ''' on a new form, it needs no required validator.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlradFees() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radFees = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radFees"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Multi-line box at 348 by 77 pixels. It is optional, since nothing validates it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As TextBox
            Dim ctrl As New TextBox()
            txtNotes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNotes"
            ctrl.Height = New Unit(77.0, UnitType.Pixel)
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(348.0, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' The only button in group AddTemplate, so only it runs the three required validators. If
        ''' client checks are bypassed, Click still fires on the server with Page.IsValid False.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = " Add "
            ctrl.ValidationGroup = "AddTemplate"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Each BoundField reads its DataField by name from the bound item. A data source without a
        ''' column named Name makes binding fail for this grid.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Template Name"
            field.DataField = "Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Path"
            field.DataField = "Path"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Itemized Path"
            field.DataField = "ItemizedPath"
            Return field
        End Function

        ''' <summary>
        ''' Shows the stored ForFees value as plain text, for example True or False. It is not
        ''' mapped back to the Yes/No labels of radFees.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "For Fees?"
            field.DataField = "ForFees"
            Return field
        End Function

        ''' <summary>
        ''' Two static strings and one bound slot render as static 0, bound 0, static 1. For a row
        ''' with ID 42 that gives &lt;img
        ''' src="showTemplatePreview.aspx?source=db&amp;type=Main&amp;ID=42" alt="Template Sample
        ''' Preview" /&gt;.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "              <img src=""showTemplatePreview.aspx?source=db&type=Main&ID=")
            ctrl.SetStaticString(1, """ alt=""Template Sample Preview"" />             " & vbCrLf & "              ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control12
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the grid binds a row. Eval reads ID from the row being bound, so this only
        ''' works during the grid's data binding. A null or DBNull ID becomes an empty string,
        ''' leaving the URL ending in "ID=".
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' CurrentCulture comes from InitializeCulture, which runs earlier in
            ' __BuildControlTree, and it formats the ID text.
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template body for the Preview column: a single bound literal, built again for every row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' CompiledBindableTemplateBuilder gets Nothing for its extract method, so the column is
        ''' one-way. Values are displayed but never read back into an update.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
            field.HeaderText = "Preview"
            Return field
        End Function

        ''' <summary>
        ''' Same as the main preview literal but with type=Itemized. For ID 42 the source ends
        ''' "type=Itemized&amp;ID=42".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "              <img src=""showTemplatePreview.aspx?source=db&type=Itemized&ID=")
            ctrl.SetStaticString(1, """ alt=""Itemized Template Sample Preview"" />             " & vbCrLf & "              ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control15
            Return ctrl
        End Function

        ''' <summary>
        ''' Same binding rule as __DataBind__control12: it needs a row being bound, and a missing ID
        ''' yields an empty value.
        ''' </summary>
        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control15()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Itemized Preview column, also one-way, because no extract method is passed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14), Nothing)
            field.HeaderText = "Itemized Preview"
            Return field
        End Function

        ''' <summary>
        ''' Opens an anchor to Default.aspx?ID=&lt;row ID&gt;; ID 7 gives Default.aspx?ID=7. The
        ''' closing &lt;/a&gt; is the last literal added in __BuildControl__control17, so the pencil
        ''' image between them becomes the link.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    <a href=""Default.aspx?ID=")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control18
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the anchor's ID slot from the row being bound. The same empty-value rule applies,
        ''' so a missing ID links to "Default.aspx?ID=".
        ''' </summary>
        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Not stored in any field. A new instance is made for each row, and the repeated ID
        ''' ImgEdit stays unique because each grid row is its own naming container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ImgEdit"
            ctrl.ImageUrl = "~/Images/pencil-icon.gif"
            Return ctrl
        End Function

        ''' <summary>
        ''' Order matters here: bound anchor start, then image, then the closing tag. Reordering
        ''' these calls would leave the image outside the link.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control18()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
            Dim editImage As WebControls.Image = __BuildControl__control19()
            parser.AddParsedSubObject(editImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </a>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' CommandName Delete makes the grid raise RowDeleting for the clicked row instead of an
        ''' ordinary click. CausesValidation False lets it post while the add form is empty.
        ''' OnClientClick returns the confirm result, so Cancel returns false and no postback
        ''' starts.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtDelete"
            ctrl.CommandName = "Delete"
            ctrl.CausesValidation = False
            ctrl.Text = "Delete"
            ctrl.OnClientClick = "return confirm('Are you sure? Delete will not be possible if a user has been assigned this Profile');"
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the delete link in whitespace literals; only the LinkButton carries behaviour in
        ''' this cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control22()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Column order here is display order: four bound columns, then preview, itemized preview,
        ''' edit and delete, eight columns in all.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control6()
            __ctrl.Add(nameField)
            Dim pathField As BoundField = __BuildControl__control7()
            __ctrl.Add(pathField)
            Dim itemizedPathField As BoundField = __BuildControl__control8()
            __ctrl.Add(itemizedPathField)
            Dim forFeesField As BoundField = __BuildControl__control9()
            __ctrl.Add(forFeesField)
            Dim previewField As TemplateField = __BuildControl__control10()
            __ctrl.Add(previewField)
            Dim itemizedPreviewField As TemplateField = __BuildControl__control13()
            __ctrl.Add(itemizedPreviewField)
            Dim editField As TemplateField = __BuildControl__control16()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control20()
            __ctrl.Add(deleteField)
        End Sub

        ''' <summary>
        ''' SkinID must be set before ApplyStyleSheetSkin so the gvData skin is the one applied.
        ''' AutoGenerateColumns False limits the grid to the eight columns added below.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdTemplates() As GridView
            Dim ctrl As New GridView()
            grdTemplates = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdTemplates"
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ID"
            ' Keeping ID as the data key stores each row's ID in the grid, so
            ' grdTemplates_RowDeleting can read which template to remove from the event's keys.
            ctrl.DataKeyNames = keyNames
            __BuildControl__control5(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf Me.grdTemplates_RowDeleting
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the mainContent body in render order, alternating literal HTML with controls, so
        ''' moving a call moves that control on the page. Row order: name, path, itemized path, two
        ''' preview and upload rows, dimension, fees, notes, the Add and Cancel buttons, a rule,
        ''' then the grid.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Name</td>" & vbCrLf & "            <td>"))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim nameValidator As RequiredFieldValidator = __BuildControlprogidReq()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Path</td>" & vbCrLf & "            <td>"))
            Dim pathBox As TextBox = __BuildControltxtPath()
            parser.AddParsedSubObject(pathBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim pathValidator As RequiredFieldValidator = __BuildControlDeptReq()
            parser.AddParsedSubObject(pathValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Itemized Path</td>" & vbCrLf & "            <td>"))
            Dim itemizedPathBox As TextBox = __BuildControltxtitemizedPath()
            parser.AddParsedSubObject(itemizedPathBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim itemizedPathValidator As RequiredFieldValidator = __BuildControlreqLink()
            parser.AddParsedSubObject(itemizedPathValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Preview Image</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim previewImage As WebControls.Image = __BuildControlimgPreview()
            parser.AddParsedSubObject(previewImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim mainUpload As FileUpload = __BuildControlfupmain()
            parser.AddParsedSubObject(mainUpload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "&nbsp;" & vbCrLf & "                "))
            Dim uploadButton As Button = __BuildControlbtnUpload()
            parser.AddParsedSubObject(uploadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim clearButton As Button = __BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Itemized Preview Image</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim itemizedPreviewImage As WebControls.Image = __BuildControlimgItemizedPreview()
            parser.AddParsedSubObject(itemizedPreviewImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim itemizedUpload As FileUpload = __BuildControlfupItemized()
            parser.AddParsedSubObject(itemizedUpload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "&nbsp;" & vbCrLf & "                "))
            Dim itemizedUploadButton As Button = __BuildControlbtnItemizedUpload()
            parser.AddParsedSubObject(itemizedUploadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim itemizedClearButton As Button = __BuildControlbtnItemizedClear()
            parser.AddParsedSubObject(itemizedClearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Dimension</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim dimensionBox As TextBox = __BuildControltxtDimension()
            parser.AddParsedSubObject(dimensionBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "                <td>"))
            Dim feesLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(feesLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim feesList As RadioButtonList = __BuildControlradFees()
            parser.AddParsedSubObject(feesList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>  " & vbCrLf & "        <tr>" & vbCrLf & "            <td>Notes</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim notesBox As TextBox = __BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""right"" colspan=""2"">" & vbCrLf & "                "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML, not a server control. It navigates with script and never posts
            ' back, so no validation or server handler runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    <hr />" & vbCrLf & "    "))
            Dim templatesGrid As GridView = __BuildControlgrdTemplates()
            parser.AddParsedSubObject(templatesGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' MasterPageFile is set during FrameworkInitialize, which comes before PreInit, the last
        ''' point a page may change it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_receipts_default_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "Untitled Page"
            ' Sets the culture before any content is built, so the Convert.ToString calls in the
            ' grid's binding handlers format with the culture chosen here.
            Me.InitializeCulture()
            ' Names must match ContentPlaceHolder IDs in Admin.master. The templates are only
            ' registered here; their builder methods run later, when the master page instantiates
            ' its placeholders.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' These whitespace literals belong to the page itself, outside both content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order: base setup, then the control tree, then file dependencies, then ValidateInput.
        ''' ValidateInput only marks the request collections for checking; Form, QueryString and
        ''' Cookies are checked on first read afterwards and throw HttpRequestValidationException on
        ''' markup-like input.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed integer instead of computing one, so every instance of this class
        ''' reports the same value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1627998381
        End Function

        ''' <summary>
        ''' Hands straight to the Page pipeline, which calls FrameworkInitialize and then runs the
        ''' page lifecycle, including the wired click and row-deleting handlers.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

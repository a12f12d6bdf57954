' Builds the control tree for the terminal report template admin page and serves it through the
' inherited page pipeline. The constructor records the page's file dependencies once per
' application domain. FrameworkInitialize then builds the tree, attaches those dependencies and
' turns on request validation. __BuildControlTree points the page at its master and registers two
' content templates. Their builders create a form of text boxes, validators, an image upload area
' and buttons, followed by a grid of existing templates with per-row edit links and delete
' buttons. Each builder stores its control in the same-named page field and wires click and row
' events to handlers from the inherited page class.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Inheriting the code-behind page class gives this class its control fields and event
    ''' handlers. IRequiresSessionState is a marker that makes ASP.NET load read-write session state
    ''' for each request to this page.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_templates_termtemplates_aspx
        Inherits Global.iAdmin_Templates_TermTemplates
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by all instances in the application domain. It is set once the dependency list
        ''' has been built, so later constructions skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths. It is built once and attached to
        ''' every instance in FrameworkInitialize, giving ASP.NET the files it watches for changes
        ''' to this page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set first so that virtual-path work has a base to resolve against, such as resolving
            ' ~ URLs and the master page path.
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Templates/TermTemplates.aspx"
            If Not __initialized Then
                ' An upper bound of 3 gives four slots, indexes 0 through 3: the markup file, the
                ' master page and the two code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Templates/TermTemplates.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Templates/TermTemplates.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Raised after the wrapped list is stored, so later constructions reuse the stored
                ' list instead of rebuilding it.
                __initialized = True
            End If
            ' This runs on every construction, unlike the block above, so each request to the page
            ' gets this timeout. The value is in seconds, and the framework applies it only when
            ' the application is not in debug mode.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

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
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenId As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf & "        Terminal Report Templates" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim ctrl As New TextBox()
            txtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ctrl.Width = New Unit(350.0, UnitType.Pixel)
            Return ctrl
        End Function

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
            ctrl.ValidationGroup = "AddTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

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

        <DebuggerNonUserCode()>
        Private Function __BuildControlDeptReq() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            DeptReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DeptReq"
            ctrl.ControlToValidate = "txtPath"
            ctrl.ErrorMessage = "Template Path is required"
            ctrl.ToolTip = "Template Path is required."
            ctrl.ValidationGroup = "AddTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBulkPath() As TextBox
            Dim ctrl As New TextBox()
            txtBulkPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBulkPath"
            ctrl.Width = New Unit(350.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "txtBulkPath"
            ctrl.ErrorMessage = "Template Path is required"
            ctrl.ToolTip = "Template Path is required."
            ctrl.ValidationGroup = "AddTemplate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlimgPreview() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            imgPreview = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgPreview"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlfupmain() As FileUpload
            Dim ctrl As New FileUpload()
            fupmain = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "fupmain"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnUpload() As Button
            Dim ctrl As New Button()
            btnUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnUpload"
            ctrl.Text = "Upload"
            ctrl.Width = New Unit(57.0, UnitType.Pixel)
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnUpload_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As Button
            Dim ctrl As New Button()
            btnClear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClear"
            ctrl.Text = "Clear"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnClear_Click
            Return ctrl
        End Function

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
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Template Name"
            field.DataField = "Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Path"
            field.DataField = "Path"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    <a href=""TermTemplates.aspx?ID=")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control7
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when each row's template is data-bound. Eval reads ID from the current row's data
        ''' item. Convert.ToString turns a null into an empty string, which leaves a bare ID= in the
        ''' link.
        ''' </summary>
        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As WebControls.Image
            Dim ctrl As New WebControls.Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ImgEdit"
            ctrl.ImageUrl = "~/Images/pencil-icon.gif"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim editLink As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(editLink)
            Dim editImage As WebControls.Image = __BuildControl__control8()
            parser.AddParsedSubObject(editImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </a>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LinkButton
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

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control11()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control3()
            __ctrl.Add(nameField)
            Dim pathField As BoundField = __BuildControl__control4()
            __ctrl.Add(pathField)
            Dim editField As TemplateField = __BuildControl__control5()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control9()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdTemplates() As GridView
            Dim ctrl As New GridView()
            grdTemplates = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdTemplates"
            ctrl.AutoGenerateColumns = False
            ' An upper bound of 0 makes a one-element array holding the single key name.
            Dim keyNames(0) As String
            keyNames(0) = "ID"
            ctrl.DataKeyNames = keyNames
            __BuildControl__control2(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf grdTemplates_RowDeleting
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Name</td>" & vbCrLf & "            <td>"))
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
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Bulk Path</td>" & vbCrLf & "            <td>"))
            Dim bulkPathBox As TextBox = __BuildControltxtBulkPath()
            parser.AddParsedSubObject(bulkPathBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim bulkPathValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(bulkPathValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Preview Image</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim previewImage As WebControls.Image = __BuildControlimgPreview()
            parser.AddParsedSubObject(previewImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim fileUpload As FileUpload = __BuildControlfupmain()
            parser.AddParsedSubObject(fileUpload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim uploadButton As Button = __BuildControlbtnUpload()
            parser.AddParsedSubObject(uploadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim clearButton As Button = __BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Notes</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim notesBox As TextBox = __BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""right"" colspan=""2"">" & vbCrLf & "                "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is static markup that navigates by script, so it causes no
            ' postback and runs no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button""/>" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    <hr />" & vbCrLf & "    "))
            Dim templatesGrid As GridView = __BuildControlgrdTemplates()
            parser.AddParsedSubObject(templatesGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_templates_termtemplates_aspx)
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "Untitled Page"
            ' Lets the page set its request culture before any control is created.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace literals sit outside the content templates, because a page that uses
            ' a master page accepts no other top-level content.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -718849029
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

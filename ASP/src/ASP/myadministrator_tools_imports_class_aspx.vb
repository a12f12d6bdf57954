' Builds the control tree for an Excel import screen that renders inside the iAdmin master page.
' The constructor sets the page path and, on its first run in the application domain, fills the
' shared dependency list. FrameworkInitialize then registers two content templates. Their builders
' create an error panel, a download link, a file picker checked by two validators in the "upload"
' group, an upload image button, and two grids with fixed columns. Each builder stores its control
' in the matching page field and wires click handlers, so the event handlers reach the controls
' through those fields.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Every control field and handler assigned below (hdnTermID, fpUpload, btnUpload_Click and the
    ''' rest) comes from the base class; this class only creates those controls and connects them.
    ''' </summary>
    Public Class myadministrator_tools_imports_class_aspx
        Inherits myAdministrator_Tools_Imports_Class

        Private Shared initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize. The resource-based literals
        ''' in BuildMainContent read their markup through it.
        ''' </summary>
        Private Shared stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four paths listed in the constructor. Each page instance
        ''' adds it to its dependencies, so a change to any of those files makes the page rebuild.
        ''' </summary>
        Private Shared fileDependencies As Object

        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Tools/Imports/Class.aspx"
            ' Only the first instance in the application domain passes this check, because
            ' initialized is Shared. Later instances reuse the stored dependency list.
            If Not initialized Then
                stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Tools/Imports/Class.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
                dependencies(3) = "~/myAdministrator/Tools/Imports/Class.aspx.vb"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' The value is in seconds, so 30,000,000 s is about 347 days. It is assigned on every
            ' instance, not only the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Assigns the new control to hdnTermID before returning, so handlers can read or set the
        ''' value once the head template has run. The value travels with the form on each postback.
        ''' </summary>
        Private Function BuildTermIdField() As HiddenField
            Dim hiddenField As New HiddenField()
            hdnTermID = hiddenField
            hiddenField.TemplateControl = Me
            hiddenField.ID = "hdnTermID"
            Return hiddenField
        End Function

        ''' <summary>
        ''' Head template builder, run when the master fills its headContent placeholder. The
        ''' whitespace literals surround the hidden field.
        ''' </summary>
        Private Sub BuildHeadContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenField As HiddenField = BuildTermIdField()
            parser.AddParsedSubObject(hiddenField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' With view state off, text written to lblError during one request is not carried into the
        ''' next postback. A message therefore shows only in the response that set it.
        ''' </summary>
        Private Function BuildErrorLabel() As Label
            Dim label As New Label()
            lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' The panel starts hidden, and an invisible panel renders none of its children. The error
        ''' markup and lblError appear only after code sets pnlError.Visible to True.
        ''' </summary>
        Private Function BuildErrorPanel() As Panel
            Dim panel As New Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <dl id=""system-message"">" & vbCrLf & "            <dt class=""error"">Error</dt>" & vbCrLf & "                <dd class=""error message fade"">" & vbCrLf & vbTab & "                <ul>" & vbCrLf & "                        "))
            ' The label is added between the opening and closing literals, so its text lands
            ' inside the list of the error block.
            Dim label As Label = BuildErrorLabel()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "                </ul>" & vbCrLf & "                </dd>" & vbCrLf & "        </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        ''' <summary>
        ''' This button has no ValidationGroup, so a click validates only the default group, which
        ''' none of this page's validators belong to. An empty file picker therefore never blocks a
        ''' download.
        ''' </summary>
        Private Function BuildDownloadButton() As LinkButton
            Dim button As New LinkButton()
            ltbnDownload = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "ltbnDownload"
            button.Text = "Download"
            AddHandler button.Click, AddressOf ltbnDownload_Click
            Return button
        End Function

        Private Function BuildFileUpload() As FileUpload
            Dim upload As New FileUpload()
            fpUpload = upload
            upload.TemplateControl = Me
            upload.ApplyStyleSheetSkin(Me)
            upload.ID = "fpUpload"
            Return upload
        End Function

        ''' <summary>
        ''' Fails when fpUpload has no file name. The inner "*" is what shows beside the picker,
        ''' while ErrorMessage is meant for a summary. SetFocusOnError moves focus to the picker
        ''' when the check fails.
        ''' </summary>
        Private Function BuildRequiredFileValidator() As RequiredFieldValidator
            Dim requiredValidator As New RequiredFieldValidator()
            reqFile = requiredValidator
            requiredValidator.TemplateControl = Me
            requiredValidator.ApplyStyleSheetSkin(Me)
            requiredValidator.ID = "reqFile"
            requiredValidator.ControlToValidate = "fpUpload"
            requiredValidator.SetFocusOnError = True
            requiredValidator.ErrorMessage = "Required File"
            requiredValidator.ToolTip = "Please select a file"
            requiredValidator.ValidationGroup = "upload"
            Dim parser As IParserAccessor = requiredValidator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return requiredValidator
        End Function

        Private Function BuildFileTypeValidator() As RegularExpressionValidator
            Dim typeValidator As New RegularExpressionValidator()
            reFileType = typeValidator
            typeValidator.TemplateControl = Me
            typeValidator.ApplyStyleSheetSkin(Me)
            typeValidator.ID = "reFileType"
            typeValidator.ControlToValidate = "fpUpload"
            typeValidator.ValidationGroup = "upload"
            typeValidator.ErrorMessage = "Only excel file is allowed!"
            typeValidator.ToolTip = "Only excel file is allowed!"
            ' Accepts at least one character, a dot, then xls or xlsx in any letter case. For
            ' example, "list.XLSX" matches, while "list.csv" and ".xls" do not. Like other
            ' non-required validators, it passes an empty value, so reqFile is what catches a
            ' missing file.
            typeValidator.ValidationExpression = "^.+\.([xX][lL][sS]|[xX][lL][sS][xX])$"
            Dim parser As IParserAccessor = typeValidator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return typeValidator
        End Function

        ''' <summary>
        ''' A click validates only the "upload" group, so reqFile and reFileType are the checks run
        ''' before btnUpload_Click. With client script enabled, a failure stops the post in the
        ''' browser.
        ''' </summary>
        Private Function BuildUploadButton() As ImageButton
            Dim button As New ImageButton()
            btnUpload = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnUpload"
            button.ImageUrl = "~/images/import.png"
            button.ValidationGroup = "upload"
            AddHandler button.Click, AddressOf btnUpload_Click
            Return button
        End Function

        Private Function BuildClassIdField() As BoundField
            Dim field As New BoundField()
            field.DataField = "ClassID"
            field.HeaderText = "ClassID"
            Return field
        End Function

        Private Function BuildClassNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "ClassName"
            field.HeaderText = "Class Name"
            Return field
        End Function

        ''' <summary>
        ''' The order of the Add calls sets the column order: ClassID first, then Class Name.
        ''' </summary>
        Private Sub BuildClassColumns(ByVal columns As DataControlFieldCollection)
            Dim classIdField As BoundField = BuildClassIdField()
            columns.Add(classIdField)
            Dim classNameField As BoundField = BuildClassNameField()
            columns.Add(classNameField)
        End Sub

        ''' <summary>
        ''' SkinID is set before ApplyStyleSheetSkin because the skin lookup uses it. With
        ''' AutoGenerateColumns off, only the two bound columns render, so bound data must expose
        ''' ClassID and ClassName fields or binding throws.
        ''' </summary>
        Private Function BuildClassesGrid() As GridView
            Dim grid As New GridView()
            grdClasses = grid
            grid.TemplateControl = Me
            grid.SkinID = "gvLibData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdClasses"
            grid.AutoGenerateColumns = False
            BuildClassColumns(grid.Columns)
            Return grid
        End Function

        Private Function BuildDormIdField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DormID"
            field.HeaderText = "DormID"
            Return field
        End Function

        Private Function BuildDormitoryField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DormitoryProperty"
            field.HeaderText = "Dormitory"
            Return field
        End Function

        Private Sub BuildDormColumns(ByVal columns As DataControlFieldCollection)
            Dim dormIdField As BoundField = BuildDormIdField()
            columns.Add(dormIdField)
            Dim dormitoryField As BoundField = BuildDormitoryField()
            columns.Add(dormitoryField)
        End Sub

        ''' <summary>
        ''' Same pattern as grdClasses. Bound data must expose DormID and DormitoryProperty.
        ''' </summary>
        Private Function BuildDormGrid() As GridView
            Dim grid As New GridView()
            grdDorm = grid
            grid.TemplateControl = Me
            grid.SkinID = "gvLibData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdDorm"
            grid.AutoGenerateColumns = False
            BuildDormColumns(grid.Columns)
            Return grid
        End Function

        ''' <summary>
        ''' Main template builder. Literals and controls are added in document order, so moving a
        ''' call moves that element in the output. The resource-based literals supply the larger
        ''' runs of static markup between controls.
        ''' </summary>
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = BuildErrorPanel()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(43281, 288, True))
            Dim downloadButton As LinkButton = BuildDownloadButton()
            parser.AddParsedSubObject(downloadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>File:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim upload As FileUpload = BuildFileUpload()
            parser.AddParsedSubObject(upload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim requiredValidator As RequiredFieldValidator = BuildRequiredFileValidator()
            parser.AddParsedSubObject(requiredValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim typeValidator As RegularExpressionValidator = BuildFileTypeValidator()
            parser.AddParsedSubObject(typeValidator)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(43569, 259, True))
            Dim uploadButton As ImageButton = BuildUploadButton()
            parser.AddParsedSubObject(uploadButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(43828, 425, True))
            Dim classesGrid As GridView = BuildClassesGrid()
            parser.AddParsedSubObject(classesGrid)
            ' Closes the classes cell and opens a top-aligned cell, so the two grids sit side by
            ' side in one table row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td valign=""top"">" & vbCrLf & "                "))
            Dim dormGrid As GridView = BuildDormGrid()
            parser.AddParsedSubObject(dormGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Only registers the two content templates. Their builders run later, when the master page
        ''' creates its placeholders, so the control fields stay Nothing until then.
        ''' </summary>
        Private Sub BuildControlTree(ByVal target As myadministrator_tools_imports_class_aspx)
            target.MasterPageFile = "~/myAdministrator/iAdmin.master"
            target.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = target
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs once for each page instance. The shared fields filled by the constructor are only
        ''' read here, never rebuilt.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 473420937
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

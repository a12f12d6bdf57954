' Builds the control tree for an Excel import screen that renders inside the iAdmin master page,
' with session state available to the page. The first constructor run in the application domain
' stores the page's wrapped file dependencies in shared fields. Each instance then sets a long
' script timeout. FrameworkInitialize points at the string resource, registers the head and main
' templates, and adds the dependencies. When the master instantiates the templates, each builder
' assigns its control to the matching field and attaches the download and upload click handlers.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' IRequiresSessionState gives the handlers read and write access to Session during requests
    ''' for this page.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_tools_imports_guard_aspx
        Inherits Global.myAdministrator_Tools_Imports_Guard
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance in the application domain. The flag guards the one-time setup
        ''' of the two fields below.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myAdministrator/Tools/Imports/Guard.aspx"
            ' The check is not repeated once the flag is set, so edits to the path list only take
            ' effect in a new application domain.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Tools/Imports/Guard.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Tools/Imports/Guard.aspx.cs"
                ' GetWrappedFileDependencies packs the four virtual paths into the form that
                ' AddWrappedFileDependencies takes later in FrameworkInitialize.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Measured in seconds, so 30,000,000 gives a limit of roughly 347 days. It is set per
            ' instance, outside the one-time block.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim termField As HiddenField = Me.__BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            Me.lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            Me.pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <dl id=""system-message"">" & vbCrLf & "            <dt class=""error"">Error</dt>" & vbCrLf & "                <dd class=""error message fade"">" & vbCrLf & vbTab & "                <ul>" & vbCrLf & "                        "))
            Dim errorLabel As Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "                </ul>" & vbCrLf & "                </dd>" & vbCrLf & "        </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlltbnDownload() As LinkButton
            Dim ctrl As New LinkButton()
            Me.ltbnDownload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ltbnDownload"
            ctrl.Text = "Download"
            ' Wires the click to the base-class handler. Removing this line leaves the link
            ' posting back with nothing handling it.
            AddHandler ctrl.Click, AddressOf Me.ltbnDownload_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfpUpload() As FileUpload
            Dim ctrl As New FileUpload()
            Me.fpUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "fpUpload"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqFile() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.reqFile = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqFile"
            ctrl.ControlToValidate = "fpUpload"
            ctrl.SetFocusOnError = True
            ctrl.ErrorMessage = "Required File"
            ctrl.ToolTip = "Please select a file"
            ctrl.ValidationGroup = "upload"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreFileType() As RegularExpressionValidator
            Dim ctrl As New RegularExpressionValidator()
            Me.reFileType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reFileType"
            ctrl.ControlToValidate = "fpUpload"
            ctrl.ValidationGroup = "upload"
            ctrl.ErrorMessage = "Only excel file is allowed!"
            ctrl.ToolTip = "Only excel file is allowed!"
            ' Requires at least one character, a dot, then xls with an optional final x, in any
            ' case. For example, "guard.Xls" and "guard.XLSX" pass, but "guard.xlsm" fails because
            ' the end anchor follows the optional x. An empty name passes this check, so reqFile
            ' handles that case.
            ctrl.ValidationExpression = "^.+\.[xX][lL][sS][xX]?$"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnUpload() As ImageButton
            Dim ctrl As New ImageButton()
            Me.btnUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnUpload"
            ctrl.ImageUrl = "~/images/import.png"
            ctrl.ValidationGroup = "upload"
            AddHandler ctrl.Click, AddressOf Me.btnUpload_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassIDField() As BoundField
            Dim field As New BoundField()
            field.DataField = "ClassID"
            field.HeaderText = "ClassID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "ClassName"
            field.HeaderText = "Class Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlClassColumns(ByVal columns As DataControlFieldCollection)
            Dim classIDColumn As BoundField = Me.__BuildControlClassIDField()
            columns.Add(classIDColumn)
            Dim classNameColumn As BoundField = Me.__BuildControlClassNameField()
            columns.Add(classNameColumn)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdClasses() As GridView
            Dim ctrl As New GridView()
            Me.grdClasses = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvLibData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdClasses"
            ctrl.AutoGenerateColumns = False
            Me.__BuildControlClassColumns(ctrl.Columns)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDormIDField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DormID"
            field.HeaderText = "DormID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDormitoryField() As BoundField
            Dim field As New BoundField()
            field.DataField = "DormitoryProperty"
            field.HeaderText = "Dormitory"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlDormColumns(ByVal columns As DataControlFieldCollection)
            Dim dormIDColumn As BoundField = Me.__BuildControlDormIDField()
            columns.Add(dormIDColumn)
            Dim dormitoryColumn As BoundField = Me.__BuildControlDormitoryField()
            columns.Add(dormitoryColumn)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdDorm() As GridView
            Dim ctrl As New GridView()
            Me.grdDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvLibData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdDorm"
            ctrl.AutoGenerateColumns = False
            Me.__BuildControlDormColumns(ctrl.Columns)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            ' Static markup here and at the other resource-based literals is read through the
            ' pointer set in FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44253, 288, True))
            Dim downloadButton As LinkButton = Me.__BuildControlltbnDownload()
            parser.AddParsedSubObject(downloadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>File:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim uploadControl As FileUpload = Me.__BuildControlfpUpload()
            parser.AddParsedSubObject(uploadControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim fileRequired As RequiredFieldValidator = Me.__BuildControlreqFile()
            parser.AddParsedSubObject(fileRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim fileTypeValidator As RegularExpressionValidator = Me.__BuildControlreFileType()
            parser.AddParsedSubObject(fileTypeValidator)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44541, 259, True))
            Dim uploadButton As ImageButton = Me.__BuildControlbtnUpload()
            parser.AddParsedSubObject(uploadButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44800, 425, True))
            Dim classesGrid As GridView = Me.__BuildControlgrdClasses()
            parser.AddParsedSubObject(classesGrid)
            ' Ends the classes cell and opens a top-aligned one, placing grdDorm beside grdClasses
            ' in the same row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td valign=""top"">" & vbCrLf & "                "))
            Dim dormGrid As GridView = Me.__BuildControlgrdDorm()
            parser.AddParsedSubObject(dormGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal pageControl As myadministrator_tools_imports_guard_aspx)
            pageControl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            pageControl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(AddressOf Me.__BuildControlContent2))
            Dim parser As IParserAccessor = pageControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 473420937
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

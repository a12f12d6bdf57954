' Builds the control tree for the next-term-begins setup page. The constructor sets the page path
' and, through shared fields, wraps the file dependency list only the first time it runs.
' FrameworkInitialize then attaches the master page and registers a single builder for the
' mainContent placeholder. When the master instantiates that placeholder, the builder creates a
' hidden ID field, four labels, a date picker with a required validator and a Save button, joined
' by literal table markup. Every builder stores its control in the inherited field of the same
' name, so the inherited page logic, including btnSave_Click, works on the same instances that are
' rendered.
Option Strict On
Option Explicit On


Namespace ASP
''' <summary>
''' Handler type for ~/myRecords/Setups/NextTermBegins.aspx. It only assembles controls and leaves
''' behaviour to the inherited page class. The session-state marker interface gives each request
''' read-write access to session.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myrecords_setups_nexttermbegins_aspx
    Inherits myRecords_Setups_NextTermBegins
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page. It becomes True once the first constructor has filled
    ''' __fileDependencies, and later constructions skip rebuilding the list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Handed to SetStringResourcePointer in FrameworkInitialize, before any literal that reads
    ''' from the string resource is created.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped dependency list, built once and attached to each new page instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The path is set on every construction, outside the one-time block, because it belongs to
        ' each instance rather than to the shared state.
        MyBase.AppRelativeVirtualPath = "~/myRecords/Setups/NextTermBegins.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' Four entries, at indexes 0 to 3: the page markup, the master page and the code file
            ' of each. Registering them tells the framework that this page type depends on every
            ' one of them.
            Dim dependencies(3) As String
            dependencies(0) = "~/myRecords/Setups/NextTermBegins.aspx"
            dependencies(1) = "~/myRecords/iRecord.master"
            dependencies(2) = "~/myRecords/iRecord.master.cs"
            dependencies(3) = "~/myRecords/Setups/NextTermBegins.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Set for each instance, not only the first, so every request gets the same script
        ' timeout.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Next Term Begins Setup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Settings for Next Term Re-Opening Date"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lbTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "Current Term:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCurrentTerm() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblCurrentTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCurrentTerm"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblBeginDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBeginDate"
        ctrl.Text = "Next Term Begin Date:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldpNextTerm() As BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
        dpNextTerm = ctrl
        DirectCast(ctrl, System.Web.UI.Control).TemplateControl = Me
        DirectCast(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
        DirectCast(ctrl, System.Web.UI.Control).ID = "dpNextTerm"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dpNextTerm"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        Dim idField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td style=""width: 145px"">"))
        Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim currentTermLabel As System.Web.UI.WebControls.Label = __BuildControllblCurrentTerm()
        parser.AddParsedSubObject(currentTermLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>                " & vbCrLf & "                <tr>" & vbCrLf & "                    <td style=""width: 145px"">"))
        Dim beginDateLabel As System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
        parser.AddParsedSubObject(beginDateLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim nextTermPicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldpNextTerm()
        parser.AddParsedSubObject(nextTermPicker)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim dateValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(dateValidator)
        ' The markup between the validator and the Save button is read from the page's string
        ' resource instead of being built as an inline literal.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(13337, 306, True))
        Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates to default.aspx in the browser. It causes
        ' no postback, so no validation or server handler runs.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>      " & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myrecords_setups_nexttermbegins_aspx)
        __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1766706869
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

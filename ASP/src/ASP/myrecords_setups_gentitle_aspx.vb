' Builds the control tree for the GenTitle page: a master-page content area with one required
' report-title box and a Save button. Each builder creates a control, stores it in the matching
' field of myRecords_Setups_GenTitle so the base class code can reach it, and returns it to
' __BuildControlContent2. That method adds the controls in page order, between static HTML chunks.
' FrameworkInitialize starts the whole build, and the shared dependency list is computed by the
' first instance only.
Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myrecords_setups_gentitle_aspx
    Inherits myRecords_Setups_GenTitle
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set only after __fileDependencies has been filled, so later instances reuse the wrapped list
    ''' instead of building it again.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The app-relative path is set first, so the page is identified before any other setup
        ' runs.
        MyBase.AppRelativeVirtualPath = "~/myRecords/Setups/GenTitle.aspx"
        If Not __initialized Then
            ' Dim dependencies(3) makes four slots, indexes 0 to 3. The page, the master page and
            ' their code files are the files this page depends on.
            Dim dependencies(3) As String
            dependencies(0) = "~/myRecords/Setups/GenTitle.aspx"
            dependencies(1) = "~/myRecords/iRecord.master"
            dependencies(2) = "~/myRecords/iRecord.master.cs"
            dependencies(3) = "~/myRecords/Setups/GenTitle.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds. 30000000 s is about 347 days, so requests from this page
        ' are not cut off.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The head placeholder gets only whitespace; this page adds nothing to the head.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        ' The field name must match the control ID for the base class code to find this label;
        ' each builder below follows the same pattern.
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before ID and Text are set, so those explicit values override the
        ' skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Terminal Report Settings"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lbTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "Report Title:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRepTitle() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtRepTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRepTitle"
        ' The width is fixed at 350 pixels and overrides any width from the skin.
        ctrl.Width = New System.Web.UI.WebControls.Unit(350.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreqType() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        reqType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqType"
        ctrl.ErrorMessage = "Required"
        ' This is the ID string set in __BuildControltxtRepTitle. Renaming either one breaks
        ' validation at run time.
        ctrl.ControlToValidate = "txtRepTitle"
        ' This shares the "Validator" group with btnSave, so clicking Save checks that the title
        ' is not empty.
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The "*" content is shown next to the box. ErrorMessage is the text a validation summary
        ' would show.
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
        ' btnSave_Click is declared on the base class; its signature must fit the Click event.
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The literal chunks and controls are added in order, and that order is the order of the
        ' rendered HTML. Moving a control between chunks moves it to a different place in the
        ' table.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim titleBox As System.Web.UI.WebControls.TextBox = __BuildControltxtRepTitle()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim titleValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqType()
        parser.AddParsedSubObject(titleValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that goes back to GenExam.aspx on the client. It causes no
        ' postback, so no validation runs.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='GenExam.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myrecords_setups_gentitle_aspx)
        ' The master page has to be set no later than PreInit. Setting it while the tree is built
        ' meets that.
        __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
        __ctrl.Title = "Untitled Page"
        ' InitializeCulture runs before any content control exists, so culture-dependent setup
        ' sees the page culture.
        Me.InitializeCulture()
        ' "headContent" and "mainContent" must match ContentPlaceHolder IDs in iRecord.master, or
        ' the page fails to load.
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The tree is built before the file dependencies are attached. ValidateInput comes last,
        ' so a form, query string or cookie value that looks like markup throws when it is first
        ' read.
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -238319559
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

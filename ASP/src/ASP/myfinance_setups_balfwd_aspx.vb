' Builds the control tree for the balance brought-forward page while the request runs. The
' constructor records the page path. On the first construction in the application domain, it also
' records the files this page depends on. FrameworkInitialize then calls __BuildControlTree, which
' binds the master page and registers two content templates. Their builders create the
' ScriptManager, a hidden error panel, a heading table and a Generate link button wired to
' lbtnGenBFwd_Click. Each builder stores its control in the inherited field before configuring it,
' and children render in the order they are added.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState makes ASP.NET load the user's session with read and write
    ''' access for each request this page handles.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_balfwd_aspx
        Inherits myFinance_Setups_BalFWD
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These fields are shared by all instances. The dependency list is built once, on the
        ''' first construction, and every later instance reuses it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is assigned on every instance, because the virtual path ties each page object
            ' to the .aspx markup it renders.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/BalFWD.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' A bound of 3 gives four slots, indexes 0 through 3, one for each file listed
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/BalFWD.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Setups/BalFWD.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout counts seconds, so 30000000 allows about 347 days (30000000 / 86400)
            ' before the request is aborted. It is reassigned on every construction, not only the
            ' first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ' The inherited field is assigned before configuration, so code-behind reaches this
            ' exact ScriptManager through ScriptManager1 once the head template has run.
            ScriptManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Whitespace literals are kept between controls, and the order of AddParsedSubObject
            ' calls is the order the markup renders.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl("   " & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, text written to the label is not carried to the next postback,
            ' so an error message shows only on the response that set it.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' The panel starts hidden, so the error block and its nested label emit nothing unless
            ' Visible is set to true later in the request.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Student Balance B/FWD"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Generate Student Balance Brought Forward"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbtnGenBFwd() As LinkButton
            Dim ctrl As New LinkButton()
            lbtnGenBFwd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnGenBFwd"
            ' If the user dismisses the confirm dialog, the script returns false and the browser
            ' never posts back. lbtnGenBFwd_Click therefore runs only after the user confirms.
            ctrl.OnClientClick = "return confirm('Sure you want to generete B/FWD? You cannot undo this action!')"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Generate"))
            ' The handler is attached while the tree is being built, so it is in place before
            ' postback events are raised.
            AddHandler ctrl.Click, AddressOf lbtnGenBFwd_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       " & vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "        " & vbCrLf & "         " & vbCrLf & "            <tr>" & vbCrLf & "                " & vbCrLf & "                    <td>" & vbCrLf & "                       "))
            Dim generateButton As LinkButton = __BuildControllbtnGenBFwd()
            parser.AddParsedSubObject(generateButton)
            ' The markup that follows the Generate button is read from the page's string resource
            ' rather than held as an inline literal.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(66224, 381, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_balfwd_aspx)
            ' The master page is set before the content templates are added, and the template
            ' names used next must match placeholder IDs in that master page.
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The templates are only registered here. The builder methods run when the master page
            ' fills its placeholders, and until then fields such as lbtnGenBFwd are Nothing.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must run before any template builder, since the resource-based literal in the
            ' main content reads from this string resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query-string and cookie values are checked for
            ' markup-like input when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This value is fixed for the page type. ASP.NET checks it when view state is posted
            ' back, so changing it makes view state already sent to browsers invalid.
            Return 1696231335
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Serves a page whose only content is what the nested page class supplies, since the code-behind
' Page_Load is empty. On construction, the nested class builds a shared list of file dependencies;
' it does this only while __initialized is still unset. FrameworkInitialize then does four things
' in a fixed order: it points the page at its string resource, builds the control tree, attaches
' the shared dependencies and requests input validation. The tree sets the gen.master master page
' and the title. It then registers two content templates that the framework matches to
' placeholders by ID.
Imports VelveRia.Classes.Utilities
Imports System.Web.UI

Public Class About_SubOver
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

End Class

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class about_subover_aspx
        Inherits About_SubOver

        ''' <summary>
        ''' Becomes True after the dependency list is wrapped, so later instances reuse
        ''' __fileDependencies instead of rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/About/SubOver.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) declares four slots, indices 0 to 3, one for each path
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/About/SubOver.aspx"
                dependencies(1) = "~/About/gen.master"
                dependencies(2) = "~/About/gen.master.cs"
                dependencies(3) = "~/About/SubOver.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and is set on every construction, outside the
            ' one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives nothing but a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The mainContent markup is read from the page's string resource; the arguments give a
            ' position, a length and an ASCII-only flag.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(184233, 1143, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As about_subover_aspx)
            ' The master page is set here, before the content templates are added, because
            ' templates are placed into the master's placeholders.
            __ctrl.MasterPageFile = "~/About/gen.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' These literals hold the whitespace that lies outside the two content blocks.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer is set before the tree is built, so the resource-based literal
            ' in mainContent has data to read once it is instantiated.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput marks the request collections so they are checked when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant, the same one the Trial page class returns.
            Return 1654561052
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

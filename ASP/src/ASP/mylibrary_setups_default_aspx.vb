' Builds the control tree for the setups index page under the Lib.master master page. The first
' construction records the page's file dependencies in shared fields. On each request,
' FrameworkInitialize builds the tree and fills the headContent and mainContent templates. The
' head template holds only a line break. The main template renders text read from the string
' resource, then a fixed list of links to the setup pages. ProcessRequest hands the request
' straight to the base page.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_setups_default_aspx
        Inherits myLibrary_Setups_Default
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared across all instances, so the first constructor call builds the dependency list
        ''' and every later instance reuses it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Setups/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' New String(3) creates four slots, indices 0 through 3, matching the four paths
                ' assigned below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myLibrary/Setups/Default.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Setups/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Reads its text through the string resource pointer set in FrameworkInitialize, so
            ' this only works after SetStringResourcePointer has run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(162102, 2514, True))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/BLen.aspx"">BLen</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/CheckoutPriv_List.aspx"">Checkout Priv List</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/Collections.aspx"">Collections</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/Libraries.aspx"">Libraries</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/LibSetup.aspx"">Lib Setup</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/MediaType.aspx"">Media Type</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Setups/MemberTypes.aspx"">Member Types</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_setups_default_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The template names must match content placeholders in Lib.master, which is why the
            ' master page file is set first.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Runs before the tree is built so the resource-based literal in the main template can
            ' find its text.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when the page first reads them.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

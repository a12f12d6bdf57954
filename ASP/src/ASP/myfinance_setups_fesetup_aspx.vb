' Builds the fee setup page object. The constructor records the page's virtual path, and only the
' first instance builds a shared list of the page, master and code files it depends on.
' FrameworkInitialize then sets the master page and fills its two content areas with bare line
' breaks. It also attaches that shared list and turns on request input validation, so it relies on
' the constructor having run first. The page adds no server controls of its own.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_fesetup_aspx
        Inherits Global.myFinance_Setups_FeSetup

        ''' <summary>
        ''' Shared by every instance of this page type. Once it is True, later constructors skip
        ''' rebuilding the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Filled by the first constructor and reused unchanged by each later FrameworkInitialize
        ''' call.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/FeSetup.aspx"
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/FeSetup.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Setups/FeSetup.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This runs on every construction, outside the one-time block, so each request's
            ' server object gets this timeout value.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myfinance_setups_fesetup_aspx)
            page.MasterPageFile = "~/myFinance/Finance.master"
            page.Title = "Untitled Page"
            ' Culture is set up before the content templates are registered, so anything they
            ' build sees the request's culture.
            Me.InitializeCulture()
            ' Each name must match a content placeholder in the master page. Both templates add
            ' only a single line break.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = page
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Uses the list built by the constructor, which always runs before this method for the
            ' same instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the form, query string and cookie collections so they are checked for
            ' markup-like input when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed integer for this page type.
            Return 1654561052
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

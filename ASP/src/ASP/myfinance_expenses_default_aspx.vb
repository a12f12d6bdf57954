' Builds the expenses page inside the finance master page, with a single mainContent template
' whose markup comes from a shared string resource instead of inline literals. The constructor
' sets the page path and, once per application domain, reads the string resource and wraps the
' four dependency files. FrameworkInitialize points the page at that resource before building the
' tree, then registers the dependencies and enables request validation.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_expenses_default_aspx
        Inherits myFinance_Expenses_Default

        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Read once with ReadStringResource and shared by every instance; SetStringResourcePointer
        ''' must be called with it before any resource-based literal is created.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Expenses/Default.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Expenses/Default.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Expenses/Default.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The first two arguments give the offset and length of this block of markup within
            ' the shared string resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(50350, 1190, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_expenses_default_aspx)
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This runs before __BuildControlTree because the content template reads its markup
            ' through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

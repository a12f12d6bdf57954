' Builds the myCashier Default.aspx page as a menu of links to the other cashier pages, shown
' inside the iCash.master layout. The constructor sets the page path and, on the first instance
' only, stores the list of files the page depends on in the shared fields. FrameworkInitialize
' then runs the base setup, builds the control tree and registers those stored dependencies.
' __BuildControlTree chooses the master page and hands __BuildControlContent1 over as the template
' for the mainContent placeholder.
Imports System.Web.UI

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mycashier_default_aspx
        Inherits myCashier_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myCashier/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' These four paths tell ASP.NET which file changes make this compiled page out of
                ' date.
                Dim dependencies(3) As String
                dependencies(0) = "~/myCashier/Default.aspx"
                dependencies(1) = "~/myCashier/iCash.master"
                dependencies(2) = "~/myCashier/iCash.master.vb"
                dependencies(3) = "~/myCashier/Default.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Children render in the order they are added, so the block from the string resource
            ' comes first and the link list follows it.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(93285, 2186, True))
            ' The links are absolute paths under /velveRia, so they point there whatever folder
            ' this page is in.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Expenses/Default.aspx"">Expenses</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Payments/Default.aspx"">Payments</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/BalanceDetails.aspx"">Balance Details</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/CheckBalance.aspx"">Check Balance</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/ReprintReceipt.aspx"">Reprint Receipt</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myCashier/Search.aspx"">Search</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mycashier_default_aspx)
            __ctrl.MasterPageFile = "~/myCashier/iCash.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The template isn't built here; the master page runs __BuildControlContent1 when it
            ' fills mainContent.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Each page type returns its own constant, and this one differs from CheckBalance's.
            Return -1005266328
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

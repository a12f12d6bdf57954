' Builds the page at ~/myFund/Default.aspx on top of its code-behind base class. The constructor
' records the page path and, on the first instance only, the source files the page depends on.
' FrameworkInitialize then builds the control tree, attaches those dependencies and turns on
' request validation. The tree holds no server controls, only two content templates that the iFund
' master fills into its "headContent" and "mainContent" placeholders. The second of these renders
' a block of resource markup and a list of links to the myFund sections.
Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myfund_default_aspx
        Inherits Global.myFund_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances and set once the first constructor has filled
        ''' __fileDependencies, so later requests reuse that wrapped array instead of rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFund/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myFund/Default.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, outside the one-time guard, so each request gets this
            ' timeout, which is counted in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Markup read from the page's string resource by offset and length; the final True
            ' tells the framework the text is ASCII-only.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(6976, 2182, True))
            ' Links are root-absolute under /velveRia, so they point to the same URLs whichever
            ' folder this page is served from.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Correction/Expense.aspx"">Correction</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Expense/Default.aspx"">Expense</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/OIncome/Default.aspx"">OIncome</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/Default.aspx"">Setups</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Students/Default.aspx"">Students</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_default_aspx)
            ' The master page file must be set before PreInit ends; the two template keys below
            ' must match placeholder IDs in iFund.master, or creating the master fails.
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters: the string resource pointer must be in place before
            ' resource-based literals are built, and ValidateInput comes last so request
            ' collections are checked when page code first reads them.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed value the page framework uses to identify this page type.
            Return 1654561052
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Request entry point; the whole page lifecycle runs in the base Page implementation.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

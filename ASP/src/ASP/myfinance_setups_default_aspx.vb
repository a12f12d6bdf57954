' Serves the Setups landing page under myFinance as a handler that uses the Finance.master master
' page. The constructor sets the page's virtual path and, on the first construction only, builds
' the shared list of files the page depends on. FrameworkInitialize then points at the string
' resource, builds the control tree and attaches those dependencies. The tree registers a template
' for the "mainContent" placeholder, which is filled later with a resource-based literal followed
' by a fixed list of links to the individual setup pages.
Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_default_aspx
        Inherits Global.myFinance_Setups_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance; once True, later constructions skip filling the two fields
        ''' below and reuse their values.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' A VB array bound is the upper index, so this holds four paths, indices 0 to 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/Default.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Setups/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the first-time block, so each request's server
            ' object gets this value in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The text is read by offset and length from the string resource set in
            ' FrameworkInitialize, so that pointer must be set before this template runs.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(68607, 5003, True))
            ' The links are absolute paths under /velveRia rather than relative to this page, so
            ' they resolve only when the app is served at that root.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/BalFWD.aspx"">Bal FWD</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/Banks.aspx"">Banks</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/BillInfo.aspx"">Bill Info</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/CorrectFinErrors.aspx"">Correct Fin Errors</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/ExpenseTypes.aspx"">Expense Types</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/ExpFeesMap.aspx"">Exp Fees Map</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/Fees.aspx"">Fees</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/FeesItems.aspx"">Fees Items</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/FeSetup.aspx"">Fe Setup</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/FinSignatures.aspx"">Fin Signatures</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/PaymentSettings.aspx"">Payment Settings</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/PaymentTypes.aspx"">Payment Types</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/Permit.aspx"">Permit</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/Scholarships.aspx"">Scholarships</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/SchShipWaivings.aspx"">Sch Ship Waivings</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/Setups/SetFees.aspx"">Set Fees</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_default_aspx)
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Nothing is built yet: the delegate runs when the master page instantiates its
            ' "mainContent" placeholder, which must exist under that ID in Finance.master.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before the tree is built, since resource-based literals read through
            ' this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes straight to the base page, which runs the page life cycle, including
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

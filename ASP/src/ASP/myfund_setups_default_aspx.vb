' Builds the Setups landing page at ~/myFund/Setups/Default.aspx over its code-behind base class.
' The constructor fixes the page path and, for the first instance only, wraps the list of files
' the page depends on into shared state. FrameworkInitialize sets the string resource pointer,
' builds the controls and attaches those dependencies. There are no server controls. Under the
' iFund master, "headContent" gets a line break and "mainContent" gets a resource block followed
' by eight links to the setup pages.
Option Strict On
Option Explicit On

Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_setups_default_aspx
        Inherits myFund_Setups_Default
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' False until the first constructor runs; that run fills __fileDependencies, which every
        ''' later instance shares.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFund/Setups/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB array bounds are upper indices, so dependencies(3) holds four paths: this
                ' page, the master, and each one's code file.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Setups/Default.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.vb"
                dependencies(3) = "~/myFund/Setups/Default.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Outside the one-time block, so the timeout of 30000000 seconds is applied to every
            ' request this page serves.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The first two arguments select an offset and a length in the string resource; True
            ' marks the text as ASCII-only.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(171500, 2531, True))
            ' Each link targets a page in the Setups folder by a root-absolute path, so the list
            ' is the same from any URL.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/BillInfo.aspx"">Bill Info</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/ExTypes.aspx"">Ex Types</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/fItems.aspx"">F Items</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/fTitle.aspx"">F Title</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/fund.aspx"">Fund</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/fundSetup.aspx"">Fund Setup</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/IncomeTypes.aspx"">Income Types</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myFund/Setups/Sign.aspx"">Sign</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_default_aspx)
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' These builders run later, when the master instantiates its placeholders, not at this
            ' call.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' Runs after SetStringResourcePointer so resource-based literals have their source,
            ' and before AddWrappedFileDependencies and ValidateInput.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Constant page type identifier returned to the page framework.
            Return 1654561052
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the inherited Page handling.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

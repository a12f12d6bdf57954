' Builds the page served for the OtherPayments default path, placing its content inside the
' Finance master page. The constructor sets the virtual path and fills the shared dependency list
' once. FrameworkInitialize then points at the shared string resource, builds the control tree and
' registers those dependencies. The tree hands BuildControlContent1 to the master's "mainContent"
' placeholder.
Imports System.Web.UI

Namespace ASP

    Public Class myfinance_otherpayments_default_aspx
        Inherits myFinance_OtherPayments_Default
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/OtherPayments/Default.aspx"
            ' The shared fields are filled only while the flag is unset, so later instances reuse
            ' the same wrapped dependency list.
            If Not initialized Then
                stringResource = Nothing
                ' An upper bound of 3 gives four slots, indices 0 to 3, one per file below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/OtherPayments/Default.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/OtherPayments/Default.aspx.vb"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is measured in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        Private Sub BuildControlContent1(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' The offset 36480 and length 856 read from the string resource set in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(36480, 856, True))
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myFinance/OtherPayments/OtherPayments.aspx"">Other Payments</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        Private Sub BuildControlTree(ByVal ctrl As myfinance_otherpayments_default_aspx)
            ctrl.MasterPageFile = "~/myFinance/Finance.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The builder defers BuildControlContent1 until the master page instantiates the
            ' "mainContent" placeholder.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must run before BuildControlTree, since resource-based literals read from this
            ' pointer.
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

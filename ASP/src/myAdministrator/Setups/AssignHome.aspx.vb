' Defines a page whose load handler does nothing, plus a request handler subclass that builds it.
' The constructor fills shared fields once per process and sets the page path. FrameworkInitialize
' then builds the control tree under the iAdmin master page and registers the cached file
' dependencies, and ProcessRequest hands each request to the base page.
Imports System.Web
Imports System.Web.UI

Public Class myAdministrator_Setups_AssignHome
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_assignhome_aspx
        Inherits Global.myAdministrator_Setups_AssignHome
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These three shared fields are filled once by the first constructor call and reused by
        ''' every later instance.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/AssignHome.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' A Visual Basic upper bound of 3 gives four slots, indices 0 to 3, one for each
                ' path assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/AssignHome.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/AssignHome.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This sits outside the one-time block, so it runs on every construction.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(106787, 875, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_assignhome_aspx)
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The mainContent placeholder is filled by __BuildControlContent1 when the template is
            ' instantiated.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource pointer must be set before the tree is built, because the
            ' literal created in __BuildControlContent1 reads its text from that resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

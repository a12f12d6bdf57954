' Builds the Setups landing page inside the master page's mainContent area, where the whole
' content is one literal block read from the shared string resource. The first construction loads
' the resource and the dependency list into shared fields. FrameworkInitialize then sets the
' resource pointer, builds the tree, attaches the dependencies and enables request validation.
Option Strict On
Option Explicit On

Imports System.Web.UI

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_default_aspx
    Inherits Global.myAdministrator_Setups_Default
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Default.aspx"
        ' Only the first instance loads the resource and dependencies; later instances reuse the
        ' shared fields.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/Default.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/Default.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The arguments locate the block within the shared resource. This call works only after
        ' FrameworkInitialize has set the resource pointer, so that order must be kept.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(107935, 8404, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_default_aspx)
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        ' Keeps the browser's scroll position across postbacks on this page.
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Administrator: Setups"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' This value is fixed for the page type and is used by the page framework when checking
        ' view state.
        Return -1005266328
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Supplies the runtime setup for the AutoMain page on top of its code-behind class. Construction
' stores the app-relative path. For the first instance only, it builds the wrapped dependency list
' covering the page, the iTeacher master and their code files. On each request,
' FrameworkInitialize points at the string resource and assembles a tree whose only content is the
' mainContent template, one resource-based literal inside the iTeacher master. It then adds the
' dependencies and switches on request validation.
Imports System.Web
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_automain_aspx
        Inherits Global.myTeacher_Classes_AutoMain
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myTeacher/Classes/AutoMain.aspx"
            ' Shared state: once the flag is set, the dependency list is never rebuilt, so later
            ' instances skip this whole block.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/AutoMain.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.vb"
                dependencies(3) = "~/myTeacher/Classes/AutoMain.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction regardless of the one-time block; the value counts
            ' seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The markup is not inline; it is a slice of the string resource given by offset and
            ' length, and the third argument marks that slice as ASCII-only.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25120, 843, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_classes_automain_aspx)
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed per page type; the page framework uses this value to match posted view state
            ' to the page class that produced it.
            Return -1005266328
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

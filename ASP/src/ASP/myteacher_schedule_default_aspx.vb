' Serves the schedule page at ~/myTeacher/Schedule/Default.aspx as an HTTP handler built on the
' page's code-behind class. The constructor records the file dependencies once per application
' domain. These dependencies tie the page to its markup, master page and code files.
' FrameworkInitialize then builds the control tree, attaches those dependencies and validates
' request input. The tree binds the master page and fills its two content placeholders with line
' breaks only.
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_schedule_default_aspx
        Inherits myTeacher_Schedule_Default
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Schedule/Default.aspx"
            ' The shared flag means the dependency list is wrapped only on the first construction,
            ' and every later instance reuses __fileDependencies.
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Schedule/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.vb"
                dependencies(3) = "~/myTeacher/Schedule/Default.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The timeout is in seconds and is set for each request this page serves.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_schedule_default_aspx)
            ' MasterPageFile has to be set while the tree is built, before the master loads. The
            ' content names added below must match placeholders in that master.
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' This runs after the tree is built, so request collections are checked when they are
            ' first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the teacher home page. It fills the master page's mainContent placeholder with a
' resource-based literal, followed by a fixed list of links to the Attend, Classes, Remarks,
' Reports, Schedule and Tool Box sections. FrameworkInitialize registers the content template, and
' the master instantiates it later. The shared fields only cache the dependency list, which is
' built on the first construction.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_default_aspx
        Inherits myTeacher_Default

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Default.aspx"
            ' Only the first instance builds the four-entry dependency list. Later instances reuse
            ' the shared copy.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This is outside the one-time block, so every construction sets this timeout in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            ' The resource literal is added before the action list, so its markup renders above
            ' the links.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(101221, 1861, True))
            ' The links are absolute paths that include the application's root folder, so a
            ' deployment under a different virtual directory needs them updated.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Attend/Default.aspx"">Attend</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/Default.aspx"">Classes</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Remarks/Default.aspx"">Remarks</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Schedule/Default.aspx"">Schedule</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/ToolBox/Default.aspx"">Tool Box</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As myteacher_default_aspx)
            ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The template is stored under mainContent and built only when the master page
            ' instantiates its placeholder.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request collections for validation, so request values are checked when
            ' they are first read.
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

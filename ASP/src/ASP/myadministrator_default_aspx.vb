' Builds the administrator home page at ~/myAdministrator/Default.aspx on top of the
' myAdministrator_Default page class, using iAdmin.master. Only a mainContent template is
' registered. It emits a block of markup from the page's string resource, followed by a fixed list
' of links to the School, Setups, Tools and Users areas. The constructor records the page path
' and, on the first instance only, the shared file dependencies. FrameworkInitialize then applies
' the master page, the template, the dependencies and request validation, in that order.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_default_aspx
        Inherits myAdministrator_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so only the first constructor builds the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myAdministrator/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The upper bound is 3, giving four paths: the page, the master page, and their
                ' two code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Default.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Default.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 seconds is about 347 days.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' This leading markup is read from the page's string resource by offset and length,
            ' through the pointer set in FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(174893, 1504, True))
            ' The links are root-absolute and include /velveRia, so they resolve only when the
            ' application is served under that path.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/School/SchInfo.aspx"">School</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Setups/Default.aspx"">Setups</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Tools/Default.aspx"">Tools</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/Default.aspx"">Users</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_default_aspx)
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Administrator: Home Page"
            Me.InitializeCulture()
            ' Only mainContent is filled, so any other placeholder in iAdmin.master keeps its
            ' default content.
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built, because the resource-based literal in
            ' the template reads through it.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query string and cookie values as the page
            ' reads them.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' ASP.NET uses this per-type value when checking view state posted back to this page.
            Return -1005266328
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the page for the admin tools address on top of the myAdministrator_Tools_Default
' code-behind, using the iAdmin master page. The constructor sets the virtual path and, on the
' first instance only, records the four source files the page depends on. FrameworkInitialize then
' sets the string-resource pointer, builds the control tree, adds those file dependencies and
' turns on request validation. The control tree registers two content templates under placeholder
' names from the master. Their builders add literal markup: a line break for the head, and
' resource text plus three import links for the main area.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class myadministrator_tools_default_aspx
    Inherits Global.myAdministrator_Tools_Default
    Implements System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped dependency list built once for the type and reused by every request in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Tools/Default.aspx"
        If Not (__initialized) Then
            __stringResource = Nothing
            ' In VB an array declared with upper bound 3 has four slots, indexes 0 to 3, one for
            ' each path below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Tools/Default.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Tools/Default.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' This runs on every construction, outside the one-time block. ScriptTimeout is in
        ' seconds, so 30000000 is roughly 347 days.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Emits markup from the page's string resource block by offset and length, so
        ' SetStringResourcePointer must have run before this template is built.
        __parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(140105, 1201, True))
        ' The links carry the /velveRia root, the same root the theme's template directory uses;
        ' serving the site from another path would require changing both.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
            vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Tools/Imports/Class.aspx"">Class</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Tools/Imports/Guard.aspx"">Guard</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Tools/Imports/Students.aspx"">Students</a></li>" &
            vbCrLf & "</ul>"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_tools_default_aspx)
        ' The master page is set before the content templates are added, because the template
        ' names must match ContentPlaceHolder IDs in iAdmin.master.
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        ' The template builders run later, when the master instantiates its placeholders, not at
        ' this point.
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        ' With a master page, only these whitespace literals sit outside the Content templates.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Setting the pointer before the tree is built makes the resource block available to the
        ' resource-based literal.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Marks the request for validation, so later reads of form, query string or cookie values
        ' throw if they hold markup-like input.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1654561052
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Defines the runtime page class for the admin home page, built on iAdmin_Default. The constructor
' sets the page's virtual path and, on the first instance only, stores a shared list of the files
' the page depends on. FrameworkInitialize runs the build steps in order: string resource pointer,
' control tree, file dependencies, then request input validation. The control tree attaches the
' Admin master page and fills its "headContent" and "mainContent" regions with literal markup,
' including a list of links to the admin sections.
Imports System.Web
Imports System.Web.UI

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_default_aspx
        Inherits iAdmin_Default

        ''' <summary>
        ''' Shared by all instances, so the dependency setup below runs only once per application
        ''' domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, unlike the shared fields, which are filled only by the first
            ' construction.
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The upper bound of 3 gives four slots, one for each path assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.vb"
                dependencies(3) = "~/iAdmin/Default.aspx.vb"
                ' Kept for FrameworkInitialize, which registers these dependencies with each page
                ' instance.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applies to every request this page serves; ScriptTimeout is counted in seconds.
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
            ' Draws part of its markup from the string resource that FrameworkInitialize points to
            ' before the tree is built.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(167474, 4026, True))
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Comp/Default.aspx"">Comp</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Data/Default.aspx"">Data</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Emails/EmailTo.aspx"">Emails</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Errors/Default.aspx"">Errors</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Licence/Default.aspx"">Licence</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Portals/Default.aspx"">Portals</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Receipts/Default.aspx"">Receipts</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Templates/TermTemplates.aspx"">Templates</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/iAdmin/Users/Recover.aspx"">Users</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_default_aspx)
            ' The master page and title are set before the content templates are added, which fill
            ' the master's placeholders by name.
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "velveRia: Example Software Co."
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
            ' Must come before __BuildControlTree, because the main content reads its literal
            ' markup from this resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Runs after the tree is built, so request values are checked before the page reads
            ' them.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

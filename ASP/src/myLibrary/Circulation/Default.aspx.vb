' Defines the library circulation landing page and the page class that serves it. The first class
' adds only Profile and ApplicationInstance accessors over the current context, and its Page_Load
' does nothing. The class in the ASP namespace derives from it and sets its virtual path. In
' FrameworkInitialize it builds a control tree on Lib.master, filling two content regions, the
' main one with a fixed list of links to the circulation pages. File dependencies are worked out
' on the first construction and kept in Shared fields for later instances.
Imports System.Web.UI
Imports VelveRia.Classes.Utilities

Public Class myLibrary_Circulation_Default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    #Region "Page Events"
    
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    
    #End Region

    ''' <summary>
    ''' CType throws InvalidCastException if the context's profile is of another type.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

End Class

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mylibrary_circulation_default_aspx
        Inherits myLibrary_Circulation_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances: the first constructor run fills them, and later instances
        ''' reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Circulation/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Circulation/Default.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Circulation/Default.aspx.cs"
                ' The four paths are wrapped once and attached to each instance in
                ' FrameworkInitialize, tying the page to those files.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Adds a block of markup read from the page's string resource, followed by the action
            ' links.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(120173, 1600, True))
            ' The links are absolute paths under /velveRia, so they do not follow the
            ' application's own virtual root.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Circulation/CheckIn.aspx"">Check In</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Circulation/FindMem.aspx"">Find Mem</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Circulation/Member.aspx"">Member</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Circulation/SearchMem.aspx"">Search Mem</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Circulation/SyncMember.aspx"">Sync Member</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_circulation_default_aspx)
            ' The master page is set here, while the tree is built, before the content templates
            ' are added.
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names must match ContentPlaceHolder IDs in Lib.master; headContent receives only
            ' a line break.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource pointer is set before the tree is built, since the resource
            ' literal in the main content reads from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of form, query string and cookie values
            ' are checked for markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

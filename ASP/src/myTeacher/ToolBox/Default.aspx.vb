' Serves an empty toolbox page inside the iTeacher.master layout. The code-behind class does no
' work on load. The ASP class below builds a control tree whose headContent and mainContent
' regions each hold only a line break, and it registers the page's file dependencies once for all
' instances.
Imports System.Web.UI
Imports VelveRia.Classes.Utilities

Public Class myTeacher_ToolBox_Default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Nothing runs on load; the page shows only what iTeacher.master renders around two empty
    ''' regions.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Typed accessors over the request context's profile and application object.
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

    ''' <summary>
    ''' Page class for the toolbox Default.aspx. Unlike the SearchMem page class, it holds no string
    ''' resource, so FrameworkInitialize sets no resource pointer.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myteacher_toolbox_default_aspx
        Inherits myTeacher_ToolBox_Default
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/ToolBox/Default.aspx"
            ' The shared dependency array is built only by the first instance and then reused by
            ' each later one.
            If Not __initialized Then
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/ToolBox/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/ToolBox/Default.aspx.cs"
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
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_toolbox_default_aspx)
            ' The master page and the two content regions are set before any child literal is
            ' added to the page itself.
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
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

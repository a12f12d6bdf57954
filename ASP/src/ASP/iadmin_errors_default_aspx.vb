' Defines the request handler for the errors admin page, a content page that draws its layout from
' the admin master page. The constructor records the page's virtual path, builds the shared
' file-dependency list once, and raises the script timeout. FrameworkInitialize then builds the
' control tree, attaches those dependencies and turns on request input validation.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class iadmin_errors_default_aspx
        Inherits iAdmin_Errors_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances, so only the first constructor call in the app domain builds the
        ''' dependency list and later instances reuse it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/iAdmin/Errors/Default.aspx"
            If Not __initialized Then
                ' An upper bound of 3 gives four slots, indices 0 to 3, one per path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Errors/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.vb"
                dependencies(3) = "~/iAdmin/Errors/Default.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is set again on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_errors_default_aspx)
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "velveRia: Errors"
            Me.InitializeCulture()
            ' Each name must match a ContentPlaceHolder ID in the master page; both templates add
            ' only a line break.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The control tree is built before the dependencies are attached and before input
            ' validation is enabled.
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Later reads of form, query string and cookie values are checked for potentially
            ' dangerous content.
            Me.Request.ValidateInput()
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

Imports System.Web.UI

Partial Public Class myLibrary_Users_Default

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_users_default_aspx
        Inherits Global.myLibrary_Users_Default
        Implements System.Web.IHttpHandler

        Private Shared pageInitialized As Boolean
        Private Shared pageStringResource As Object
        Private Shared pageFileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Users/Default.aspx"
            If Not pageInitialized Then
                pageStringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Users/Default.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.vb"
                dependencies(3) = "~/myLibrary/Users/Default.aspx.vb"
                pageFileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                pageInitialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(33218, 879, True))
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Users/Add.aspx"">Add</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myLibrary/Users/ViewUser.aspx"">View User</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal page As mylibrary_users_default_aspx)
            page.MasterPageFile = "~/myLibrary/Lib.master"
            page.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(pageStringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(pageFileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1654561052
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

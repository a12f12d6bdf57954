' Builds the user management menu page. When the framework initializes it, the page points at the
' shared string resource, takes iAdmin.master as its layout and registers one template for the
' master's mainContent placeholder. That template emits a block from the resource and then an
' unordered list of eight action links. The first constructor fills the shared fields, and every
' instance hands the same dependency list to its response.
Namespace ASP
    ''' <summary>
    ''' Page class for the user management overview. All its content is static markup inside the
    ''' iAdmin.master layout, with no server controls or handlers.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myadministrator_users_default_aspx
        Inherits Global.myAdministrator_Users_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, and set only after both other shared fields are written, so
        ''' a constructor that sees True finds them filled.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Users/Default.aspx"
            ' The first page constructed in the application domain reads the resource and
            ' dependencies once, and later instances reuse them.
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives indexes 0 to 3, room for exactly the four paths
                ' written below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myAdministrator/Users/Default.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Users/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The value is in seconds, as on the other admin pages: about 347 days.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(__ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The whole overview is one block cut from the string resource by offset and length,
            ' so these numbers must match that resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(18368, 2516, True))
            ' Each link is an absolute path under a fixed application folder rather than a ~ path,
            ' so the links don't follow the site if it is served from another virtual directory.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/Add.aspx"">Add</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/locked.aspx"">Locked</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/Search.aspx"">Search</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/UserPrints.aspx"">User Prints</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/View.aspx"">View</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/ViewParents.aspx"">View Parents</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/ManAccounts/Staff.aspx"">Staff</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myAdministrator/Users/ManAccounts/Students.aspx"">Students</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As myadministrator_users_default_aspx)
            ' The master file has to be set no later than PreInit, and setting it here, during
            ' initialization, meets that.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Administrator: User Management"
            Me.InitializeCulture()
            ' The name must match a ContentPlaceHolder ID in iAdmin.master, or the framework
            ' throws when it applies the master. The template's controls are built when that
            ' placeholder instantiates it.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before the tree is built, because the resource-based literal in the
            ' template reads through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation: later reads of form, query string or cookie values that
            ' look like markup throw instead of returning them.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

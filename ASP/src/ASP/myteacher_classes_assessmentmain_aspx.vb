' Extends the AssessmentMain code-behind class with the setup the ASP.NET page framework runs for
' each request. The constructor sets the page's app-relative path. Once per application domain, it
' also wraps the list of files the page depends on. FrameworkInitialize then sets the string
' resource pointer, builds the control tree, attaches the stored dependencies and enables request
' validation, in that order. The tree assigns the master page and registers a template for the
' mainContent placeholder, whose whole body is one literal taken from the string resource.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_assessmentmain_aspx
        Inherits Global.myTeacher_Classes_AssessmentMain

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/AssessmentMain.aspx"
            ' The flag and the two fields it guards are Shared, so only the first instance wraps
            ' the dependency array and every later instance reuses that object.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myTeacher/Classes/AssessmentMain.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/AssessmentMain.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, not just the first; ScriptTimeout is measured in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Reads the literal by offset and length from the string resource, so it relies on
            ' SetStringResourcePointer having already run in FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(22523, 1157, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_classes_assessmentmain_aspx)
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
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

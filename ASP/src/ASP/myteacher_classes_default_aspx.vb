' Builds the teachers' Classes landing page inside the iTeacher master. The constructor fills the
' shared dependency list once per process. FrameworkInitialize then sets the string resource
' pointer, builds the tree that places the main content in the master's "mainContent" placeholder,
' registers the dependencies and turns on request validation. The content is a slice of resource
' text followed by fixed links to the other Classes pages. Session state is available to this page
' because it implements IRequiresSessionState.
Imports System.Web.UI

Namespace ASP
    ''' <summary>
    ''' Page class for Default.aspx. Its whole content is one block of text from the string
    ''' resource.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_default_aspx
        Inherits myTeacher_Classes_Default
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared pageInitialized As Boolean
        Private Shared pageStringResource As Object
        Private Shared pageFileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/Default.aspx"
            ' The string resource and dependencies are read once and shared by all later
            ' instances.
            If Not pageInitialized Then
                pageStringResource = Nothing
                ' These four files are registered as the page's dependencies, so editing any of
                ' them invalidates this compiled page.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/Default.aspx.cs"
                pageFileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set only after the dependency list is stored, so instances that see it true can
                ' reuse that list.
                pageInitialized = True
            End If
            ' In seconds, as on the class list page.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(container As Control)
            Dim parser As IParserAccessor = container
            ' The arguments pick a slice of the string resource, so the resource pointer must
            ' already be set.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(23680, 1440, True))
            ' Each href is a fixed site-absolute path under /velveRia and is not resolved against
            ' the application's virtual root.
            parser.AddParsedSubObject(New LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/Assessment.aspx"">Assessment</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/AssessmentMain.aspx"">Assessment Main</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/AutoAssessment.aspx"">Auto Assessment</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/AutoMain.aspx"">Auto Main</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/ClassDetails.aspx"">Class Details</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/ClassList.aspx"">Class List</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/ConfirmedAssessments.aspx"">Confirmed Assessments</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/DownloadAssTemplate.aspx"">Download Ass Template</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/mySubjects.aspx"">My Subjects</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myTeacher/Classes/Search.aspx"">Search</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(pageControl As myteacher_classes_default_aspx)
            pageControl.MasterPageFile = "~/myTeacher/iTeacher.master"
            pageControl.Title = "Untitled Page"
            ' Culture is set before the content template exists, so any culture-dependent output
            ' in the tree uses it.
            Me.InitializeCulture()
            ' The master must expose a ContentPlaceHolder with ID "mainContent", since the content
            ' template is registered under that ID.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = pageControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must run before BuildControlTree, whose main content literal reads from this
            ' resource.
            MyBase.SetStringResourcePointer(pageStringResource, 0)
            BuildControlTree(Me)
            ' Attaches the dependencies built once in the constructor to this instance.
            MyBase.AddWrappedFileDependencies(pageFileDependencies)
            ' From here on, potentially dangerous form, query or cookie input throws when it is
            ' read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' View state posted back to this page is tied to this value, so changing it rejects
            ' view state already held by clients.
            Return -1005266328
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

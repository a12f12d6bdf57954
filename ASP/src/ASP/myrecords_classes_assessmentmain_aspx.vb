' Serves the AssessmentMain page under the iRecord master page. The constructor fills the shared
' dependency state once per type. FrameworkInitialize then builds the control tree and registers
' those dependencies, and ProcessRequest hands the request to the base page. Two content templates
' fill the master's headContent and mainContent placeholders: the first with a fixed heading, the
' second with a block of text read from the page's string resource.
Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myrecords_classes_assessmentmain_aspx
    Inherits myRecords_Classes_AssessmentMain
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first construction, so the dependency list is built once and shared by every
    ''' later instance.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/AssessmentMain.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            Dim e(3) As String
            e(0) = "~/myRecords/Classes/AssessmentMain.aspx"
            e(1) = "~/myRecords/iRecord.master"
            e(2) = "~/myRecords/iRecord.master.vb"
            e(3) = "~/myRecords/Classes/AssessmentMain.aspx.vb"
            ' Lists the page, its master and their code files, so a change to any of them
            ' invalidates the page.
            __fileDependencies = MyBase.GetWrappedFileDependencies(e)
            __initialized = True
        End If
        ' Runs on every construction, unlike the shared setup above; the value is in seconds.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim e As System.Web.UI.IParserAccessor = __ctrl
        e.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf & "        Student Assessments" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim e As System.Web.UI.IParserAccessor = __ctrl
        e.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(143478, 2240, True))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As myrecords_classes_assessmentmain_aspx)
        __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The names must match placeholder IDs in the master page, and each delegate runs only
        ' when the master instantiates its template.
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim e As System.Web.UI.IParserAccessor = __ctrl
        e.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        e.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before the tree build so that resource-based literals can find their text.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Checks request input for potentially dangerous content when it is read.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1654561052
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' All request handling is left to the base page.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Builds the page object for Default.aspx, a menu page under the shared master. The constructor
' records the page path and, once per application domain, the files that trigger a rebuild.
' FrameworkInitialize sets the string resource pointer and then builds the tree. That tree
' attaches the master page and a content template for "mainContent". When the master applies the
' template, it fills the placeholder with resource markup, a fixed list of links to the other
' pages in the same folder, and a hidden panel. Unlike Default3, this page implements
' IRequiresSessionState, so Session is available to its code-behind.
Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myrecords_classes_default_aspx
    Inherits myRecords_Classes_Default
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/Default.aspx"
        ' Only the first instance builds the four-entry dependency array (upper bound 3); later
        ' instances reuse the shared result.
        If Not __initialized Then
            __stringResource = Nothing
            Dim e(3) As String
            e(0) = "~/myRecords/Classes/Default.aspx"
            e(1) = "~/myRecords/iRecord.master"
            e(2) = "~/myRecords/iRecord.master.vb"
            e(3) = "~/myRecords/Classes/Default.aspx.vb"
            __fileDependencies = MyBase.GetWrappedFileDependencies(e)
            __initialized = True
        End If
        ' The value is in seconds, about 347 days, and takes effect only when debug compilation is
        ' off.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlpnlGenExams() As System.Web.UI.WebControls.Panel
        Dim e As New System.Web.UI.WebControls.Panel()
        ' The page field is assigned before the control is configured, so code-behind that reads
        ' pnlGenExams gets this same instance.
        pnlGenExams = e
        e.TemplateControl = Me
        e.ApplyStyleSheetSkin(Me)
        e.ID = "pnlGenExams"
        ' The panel renders nothing until code-behind sets Visible to True; its content is a
        ' resource literal, not server controls.
        e.Visible = False
        e.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Dim p As System.Web.UI.IParserAccessor = e
        p.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(146571, 360, True))
        Return e
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim e As System.Web.UI.IParserAccessor = __ctrl
        e.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(146931, 1518, True))
        ' The links are site-root paths with a fixed application prefix, so they break if the site
        ' is hosted under a different virtual path.
        e.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/AssesHist.aspx"">Asses Hist</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/Assessment.aspx"">Assessment</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/AssessmentMain.aspx"">Assessment Main</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/AutoAssessment.aspx"">Auto Assessment</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/AutoAssignClass.aspx"">Auto Assign Class</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/AutoMain.aspx"">Auto Main</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/ClassDetails.aspx"">Class Details</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/ClassList.aspx"">Class List</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/ClassStructure.aspx"">Class Structure</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/ConfirmedAssessments.aspx"">Confirmed Assessments</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/Default2.aspx"">Default2</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/Default3.aspx"">Default3</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/DownloadAssTemplate.aspx"">Download Ass Template</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/Search.aspx"">Search</a></li>" &
            vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/StdExempt.aspx"">Std Exempt</a></li>" &
            vbCrLf & "</ul>"))
        Dim p As System.Web.UI.WebControls.Panel = __BuildControlpnlGenExams()
        e.AddParsedSubObject(p)
        ' These closing tags have no openers among the literals built here, so they pair with tags
        ' in the resource markup added first.
        e.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & "             " & vbCrLf & vbTab & vbTab & "        </div>" & vbCrLf & vbTab & vbTab & "    </td>" & vbCrLf & vbTab & vbTab & "</tr>" & vbCrLf & "    </table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As myrecords_classes_default_aspx)
        __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' "mainContent" must match a ContentPlaceHolder ID in iRecord.master, or applying the
        ' master page fails.
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim e As System.Web.UI.IParserAccessor = __ctrl
        e.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer is set before the tree is built, because the content template reads its
        ' markup from the string resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Request validation is switched on here, so form, query string and cookie values with
        ' markup-like input throw when code first reads them.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' View state validation uses this value, so changing it invalidates postbacks from pages
        ' already rendered.
        Return -2136253030
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

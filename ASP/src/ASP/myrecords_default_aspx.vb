Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myrecords_default_aspx
        Inherits myRecords_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These shared fields are set by the first constructor call and reused by every later
        ''' instance; __initialized is what keeps that setup from running again.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myRecords/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Default.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.vb"
                dependencies(3) = "~/myRecords/Default.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This is set on every construction, not only on the first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' This reads its markup from the string resource, which FrameworkInitialize sets
            ' before the tree is built.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51933, 1929, True))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Classes/Default.aspx"">Classes</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/GenExams/Default.aspx"">Gen Exams</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Reports/Default.aspx"">Reports</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/Default.aspx"">Setups</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Students/Default.aspx"">Students</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/Default.aspx"">Teacher</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_default_aspx)
            ' The master page is set before the content template is registered, so that
            ' "mainContent" can bind to the master's placeholder.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "velveRia: Records Office"
            Me.InitializeCulture()
            ' __BuildControlContent1 is only stored here; it runs later, when the template is
            ' instantiated into the master's placeholder.
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before __BuildControlTree, because the resource-based literal reads
            ' from this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

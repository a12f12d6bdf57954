' Builds the control tree for the setups landing page. The constructor records the page path,
' registers the file dependencies once per process and sets the script timeout.
' FrameworkInitialize then attaches the string resource, builds the tree and adds those
' dependencies, in that order. The tree puts every visible control into the master page's
' mainContent placeholder: a resource-based block of markup, a static list of eight links to the
' other setup pages, a hidden panel and the closing table markup. The first instance fills the
' shared fields and every later instance reuses them.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_setups_default_aspx
        Inherits myRecords_Setups_Default
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Set after the first constructor run, so the dependency list is built once per
        ''' application domain and shared by all instances.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Setups/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots, indexes 0 to 3: the page, its master and
                ' the code file of each.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Setups/Default.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Setups/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, not only the first; ScriptTimeout is measured in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlGenExams() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            pnlGenExams = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlGenExams"
            ' The panel starts hidden, so its resource markup renders only if Visible is set to
            ' true later in the page lifecycle.
            panel.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(13643, 346, True))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(13989, 2128, True))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/Deno.aspx"">Deno</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/ExternalExt.aspx"">External Ext</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/GenExam.aspx"">Gen Exam</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/GenTitle.aspx"">Gen Title</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/NextTermBegins.aspx"">Next Term Begins</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/Positions.aspx"">Positions</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/Religions.aspx"">Religions</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Setups/Tit.aspx"">Tit</a></li>" &
                vbCrLf & "</ul>"))
            ' Added after the link list and before the closing markup, so the panel sits between
            ' them when it is shown.
            Dim examsPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlGenExams()
            parser.AddParsedSubObject(examsPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & vbTab & "        </div>" & vbCrLf & vbTab & vbTab & "    </td>" & vbCrLf & vbTab & vbTab & "</tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_setups_default_aspx)
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Nothing is built here: the master page calls __BuildControlContent1 through this
            ' delegate when it fills the mainContent placeholder.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before __BuildControlTree, because the resource-based literals in the
            ' content template read their text through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when first read, and input that looks like markup raises an error.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2136253030
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the page object for the teacher management landing page. The constructor records the
' page's virtual path, and only the first instance in the process builds the dependency list and
' stores it in shared fields. FrameworkInitialize then builds the control tree: it sets the master
' page and title and registers a template for the "mainContent" placeholder that emits a
' resource-backed literal followed by a fixed list of action links. Later instances reuse the
' shared dependency list.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_default_aspx
        Inherits Global.myRecords_Teacher_Default

        ''' <summary>
        ''' Shared flag, so the one-time setup in the constructor runs for the first instance only
        ''' and all later requests reuse its results.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Teacher/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots, indices 0 to 3, one per dependency path.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/Default.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.vb"
                dependencies(3) = "~/myRecords/Teacher/Default.aspx.vb"
                ' Kept in a shared field so FrameworkInitialize can attach the same wrapped list
                ' on every request without rebuilding it.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(57473, 1547, True))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<ul class=""actions"">" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/Add.aspx"">Add</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/Edit.aspx"">Edit</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/Positions.aspx"">Positions</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/RemStaff.aspx"">Rem Staff</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/Search.aspx"">Search</a></li>" &
                vbCrLf & "    <li><a href=""/velveRia/myRecords/Teacher/TeacherAttendance.aspx"">Teacher Attendance</a></li>" &
                vbCrLf & "</ul>"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_default_aspx)
            ' Set on the instance passed in, which FrameworkInitialize passes as Me.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Records: Teacher Management"
            Me.InitializeCulture()
            ' The "mainContent" key must match a content placeholder in the master page for this
            ' content to appear.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before __BuildControlTree, because the content template reads its literal from
            ' this resource by offset and length.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of the form, query string and cookies
            ' reject markup-like input.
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

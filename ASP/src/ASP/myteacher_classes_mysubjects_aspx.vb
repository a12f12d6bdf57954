' Builds the teacher's subject list page: a hidden exam-type field, a heading label and a paged
' grid of subject and class names, all placed in the master page's mainContent placeholder. On
' each request, FrameworkInitialize calls __BuildControlTree, which only registers a content
' template. The master page runs that template later, creating the controls and storing them in
' the base-class fields hdnExamTypeID, lbTable and grd. The shared fields hold the dependency
' list, which is built once per application domain and reused by every instance. Grid paging is
' routed to grd_PageIndexChanging in the base class.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_mysubjects_aspx
        Inherits Global.myTeacher_Classes_mySubjects
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Becomes True after the first constructor run, so the dependency list is built once and
        ''' then shared by later instances.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/mySubjects.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' New String(3) allocates four slots, indices 0 to 3, one for each file listed
                ' below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myTeacher/Classes/mySubjects.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/mySubjects.aspx.cs"
                ' Wrapped once and added to every instance in FrameworkInitialize, so a change to
                ' any of these four files invalidates the cached page.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This sits outside the one-time block, so every construction, and therefore every
            ' request, sets this timeout in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnExamTypeID() As HiddenField
            Dim field As New HiddenField()
            ' Stores the control in the base-class field so code-behind can read the hidden value
            ' once the template has run.
            hdnExamTypeID = field
            field.TemplateControl = Me
            field.ID = "hdnExamTypeID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim label As New Label()
            lbTable = label
            label.TemplateControl = Me
            ' The stylesheet skin is applied before Text is set, so the explicit heading text
            ' overrides any text the skin supplies.
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "My Subjects for this Academic Year"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As DataBoundLiteralControl
            ' Two static strings and one bound slot render in the order static 0, bound value,
            ' static 1, so the cell shows only the row number between whitespace.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control5
            Return literal
        End Function

        Public Sub __DataBind__control5(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts from zero across the whole bound data, not per page, so with
            ' PageSize 25 the first row of the second page shows 26. The cast assumes the literal
            ' sits inside a data row.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control5()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method makes the column display-only, so no values
            ' are read back from it for two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Subject Name"
            ' The bound data must expose SubjectName and, in the next field, ClassName, or row
            ' creation fails during binding.
            field.DataField = "SubjectName"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Class "
            field.DataField = "ClassName"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(columns As DataControlFieldCollection)
            ' Columns are added in display order: row number, subject, class.
            Dim numberField As TemplateField = __BuildControl__control3()
            columns.Add(numberField)
            Dim subjectField As BoundField = __BuildControl__control6()
            columns.Add(subjectField)
            Dim classField As BoundField = __BuildControl__control7()
            columns.Add(classField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Without this, the grid would also append one column per field in the data, repeating
            ' the declared columns.
            grid.AutoGenerateColumns = False
            ' Each bound item must carry a Teacher_ID field, because the grid reads it into
            ' DataKeys for every row.
            grid.DataKeyNames = New String() {"Teacher_ID"}
            grid.AllowPaging = True
            grid.PageSize = 25
            __BuildControl__control2(grid.Columns)
            ' With paging on and no data source control, the grid throws if PageIndexChanging has
            ' no handler, so this wiring has to stay.
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim examType As HiddenField = __BuildControlhdnExamTypeID()
            parser.AddParsedSubObject(examType)
            ' The label goes inside a static table header cell, and the grid is added after that
            ' table closes.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & " <thead>" & vbCrLf & " <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & " </thead>" & vbCrLf & "</table>" & vbCrLf & " " & vbCrLf & "   "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ctrl As myteacher_classes_mysubjects_aspx)
            ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Registered under mainContent, the placeholder ID the master page looks up. The
            ' builder itself runs later, when the master instantiates the template.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request collections for validation, so form, query and cookie values are
            ' checked when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1970636725
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

' Builds the ASP.NET page at ~/myTeacher/Classes/ConfirmedAssessments.aspx, which sits inside the
' iTeacher master page. The page offers an academic-year and term picker, a View button and a
' paged grid of confirmed assessments by class, subject and teacher. The constructor fills shared
' state once per application domain: the string resource and the wrapped file dependencies. Later
' instances reuse that state. ProcessRequest hands control to the Page pipeline, which calls
' FrameworkInitialize. FrameworkInitialize builds the control tree: two content templates create
' the labels, drop-downs, button and grid, and wire their events to the inherited handlers.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_confirmedassessments_aspx
        Inherits myTeacher_Classes_ConfirmedAssessments
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of this page; set only inside the constructor's first-run
        ''' block.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the literal-text resource that FrameworkInitialize points the page at before
        ''' building controls.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set per instance, outside the shared guard, so every page object knows its own
            ' virtual path.
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/ConfirmedAssessments.aspx"
            ' Only the first construction loads the resource and dependencies; later instances
            ' skip straight to the timeout and reuse the shared fields.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' VB array bounds are inclusive, so (3) gives four slots, indices 0 through 3, one
                ' per file below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/ConfirmedAssessments.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/ConfirmedAssessments.aspx.cs"
                ' The wrapped list is attached to each response in FrameworkInitialize, tying the
                ' page's output to changes in these four files.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 allows roughly 347 days (30,000,000 /
            ' 86,400 ≈ 347.2); it is applied on every construction.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            ' Each builder stores the new control in the page field of the same name, so the
            ' inherited handlers can read or change it after the tree is built.
            Dim label As New System.Web.UI.WebControls.Label()
            lbTable = label
            label.TemplateControl = Me
            ' The skin is applied before ID and Text are set, so the explicit values below take
            ' precedence over any theme skin values.
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "My Confirmed Assessments"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            label.Text = "Note: You can only modify released confirmed assessments"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As System.Web.UI.WebControls.DropDownList
            ' Items are bound from data with AcademicYear shown and YearID as the value; no items
            ' are added here.
            Dim dropDown As New System.Web.UI.WebControls.DropDownList()
            drpCurrentAcademicYear = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpCurrentAcademicYear"
            dropDown.DataTextField = "AcademicYear"
            dropDown.DataValueField = "YearID"
            ' AutoPostBack submits the form as soon as the selection changes, which raises
            ' SelectedIndexChanged on the server and runs the handler wired below.
            dropDown.AutoPostBack = True
            AddHandler dropDown.SelectedIndexChanged, AddressOf Me.drpCurrentAcademicYear_SelectedIndexChanged
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As System.Web.UI.WebControls.DropDownList
            ' Unlike the year list, this list has no AutoPostBack, so a new term choice reaches
            ' the server only with the next postback, such as the View click.
            Dim dropDown As New System.Web.UI.WebControls.DropDownList()
            drpCurrentTerm = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpCurrentTerm"
            dropDown.DataTextField = "TermName"
            dropDown.DataValueField = "TermID"
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnContinue = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.Text = "View"
            button.CssClass = "button"
            ' Clicking runs only validators in the "Validator" group, so validators in other
            ' groups do not block the View postback.
            button.ValidationGroup = "Validator"
            AddHandler button.Click, AddressOf Me.btnContinue_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.HeaderText = "Class"
            field.DataField = "ClassName"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.HeaderText = "Subject"
            field.DataField = "SubjectName"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.HeaderText = "Teacher ID"
            field.DataField = "Teacher_ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.HeaderText = "Teacher Name"
            field.DataField = "TeacherName"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            ' Columns are added in the order Class, Subject, Teacher ID, Teacher Name.
            Dim classField As System.Web.UI.WebControls.BoundField = __BuildControl__control3()
            __ctrl.Add(classField)
            Dim subjectField As System.Web.UI.WebControls.BoundField = __BuildControl__control4()
            __ctrl.Add(subjectField)
            Dim teacherIdField As System.Web.UI.WebControls.BoundField = __BuildControl__control5()
            __ctrl.Add(teacherIdField)
            Dim teacherNameField As System.Web.UI.WebControls.BoundField = __BuildControl__control6()
            __ctrl.Add(teacherNameField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Only the four bound columns render; the key columns below are not shown but are
            ' still kept per row.
            grid.AutoGenerateColumns = False
            ' Three slots (0 to 2): each row's DataKeys entry holds ClassID, TermID and SubjectID
            ' together as a composite key.
            Dim keyNames(2) As String
            keyNames(0) = "ClassID"
            keyNames(1) = "TermID"
            keyNames(2) = "SubjectID"
            grid.DataKeyNames = keyNames
            ' With 25 rows per page, 60 rows give 3 pages (25, 25, 10). No data source control is
            ' set, so the PageIndexChanging handler must set the new index and rebind.
            grid.AllowPaging = True
            grid.PageSize = 25
            __BuildControl__control2(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf Me.grd_Delete
            AddHandler grid.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' Literal HTML and controls are appended in sequence, and that sequence is the render
            ' order, so the form table wraps the labels, lists and button.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & " <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "<td>Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim yearList As System.Web.UI.WebControls.DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Term</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim termList As System.Web.UI.WebControls.DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr> " & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim continueButton As System.Web.UI.WebControls.Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' The Back button is plain HTML that navigates in the browser without posting back.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='AssessmentMain.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        </table>" & vbCrLf))
            Dim grid As System.Web.UI.WebControls.GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_classes_confirmedassessments_aspx)
            ' The master page must be known while the tree is built, before the content templates
            ' are instantiated into its placeholders.
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in the
            ' master page for the templates to be placed.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters: the string resource must be set before the tree is built, and the
            ' dependencies are added after the tree exists.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the form, query string and cookie collections for validation, so potentially
            ' dangerous input raises an error when first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant, so every instance of this page type reports the same hash.
            Return 226552950
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request to the standard Page pipeline, which runs FrameworkInitialize and
            ' then the page lifecycle events.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for a student's external-exam details page. The constructor registers
' the page path and file dependencies once per application, and FrameworkInitialize attaches the
' master page and a content template for its "mainContent" placeholder. That template lays out a
' read-only student and exam header, an entry form for subject, grade and remark, and a GridView
' of saved rows with edit and delete columns. Each builder stores its control in the matching
' inherited field, so the inherited handlers btnSave_Click and grd_Delete, wired here, act on the
' same instances. Submit and both required-field validators share the "Validator" validation
' group.
Imports VelveRia.Classes.Data
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class that serves the request. It inherits the code-behind class, whose fields
    ''' (hdnExamID, txtGrade, grd and the rest) are filled by the builder methods below, and
    ''' IRequiresSessionState gives it read-write session access.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myrecords_students_extexamdetails_aspx
        Inherits Global.myRecords_Students_ExtExamDetails
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance in the application; it is set True after the first constructor
        ''' stores the dependency list, so later instances skip rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing, and FrameworkInitialize passes it to SetStringResourcePointer, so no
        ''' string resource is registered for the page.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list, built once from the four paths in the constructor and handed to
        ''' AddWrappedFileDependencies on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            ' Set on every instance rather than inside the once-only block, because it is
            ' per-object state and not shared.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Students/ExtExamDetails.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' New String(3) creates four slots, indexes 0 to 3, one for each dependency path.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myRecords/Students/ExtExamDetails.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/ExtExamDetails.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction, outside the once-only block, because it goes through
            ' the current request's Server object rather than shared state.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlhdnExamID() As HiddenField
            Dim hidden As New HiddenField()
            hdnExamID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnExamID"
            Return hidden
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdnExtExamID() As HiddenField
            Dim hidden As New HiddenField()
            hdnExtExamID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnExtExamID"
            Return hidden
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim textBox As New TextBox()
            txtStudentID = textBox
            textBox.TemplateControl = Me
            ' ApplyStyleSheetSkin applies any stylesheet theme skin first, so the ID and
            ' properties set after it take precedence over the skin.
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtStudentID"
            ' The box is read-only, yet RequiredFieldValidator5 still requires it, so Submit is
            ' blocked while it is empty.
            textBox.ReadOnly = True
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator5 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator5"
            ' The validator finds its target by ID string, so renaming txtStudentID means changing
            ' this value as well.
            validator.ControlToValidate = "txtStudentID"
            validator.ErrorMessage = "Required"
            ' This uses the same group as btnSave, so only Submit runs this check; other
            ' postbacks, such as grid deletes, skip it.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The "*" literal becomes the validator's inline content and shows beside the box on
            ' failure, while ErrorMessage "Required" is the text a validation summary would use.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtName() As TextBox
            Dim textBox As New TextBox()
            txtName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtName"
            ' Fixed 200-pixel width; ReadOnly makes the name display-only, like the student ID and
            ' exam name boxes.
            textBox.Width = New Unit(200.0R, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtExamName() As TextBox
            Dim textBox As New TextBox()
            txtExamName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtExamName"
            textBox.Width = New Unit(150.0R, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllbTable() As Label
            Dim label As New Label()
            lbTable = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "Exam Details"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblinform() As Label
            Dim label As New Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            label.Text = "Columns marked (*) are Required"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLabel1() As Label
            Dim label As New Label()
            Label1 = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label1"
            label.Text = "Subject:"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControldopSubject() As DropDownList
            Dim dropDown As New DropDownList()
            dopSubject = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "dopSubject"
            ' AppendDataBoundItems keeps the "-" item when subjects are bound instead of clearing
            ' the list. Each bound row supplies SubjectName as the text and SubjectID as the
            ' value.
            dropDown.AppendDataBoundItems = True
            dropDown.DataTextField = "SubjectName"
            dropDown.DataValueField = "SubjectID"
            dropDown.Width = New Unit(135.0R, UnitType.Pixel)
            ' The placeholder is added before any data binding happens, so it stays the first item
            ' in the list.
            __BuildControl__control2(dropDown.Items)
            Return dropDown
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator4 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator4"
            ' With the default empty InitialValue, leaving "-" selected (value "") fails this
            ' check and stops Submit.
            validator.ControlToValidate = "dopSubject"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtGrade() As TextBox
            Dim textBox As New TextBox()
            txtGrade = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtGrade"
            textBox.Width = New Unit(50.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtRemark() As TextBox
            Dim textBox As New TextBox()
            txtRemark = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRemark"
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnSave() As Button
            Dim button As New Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.Text = "Submit"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            ' Clicks go to btnSave_Click on the inherited class. Since the button validates the
            ' "Validator" group first, Page.IsValid there reflects only the two required-field
            ' checks.
            AddHandler button.Click, AddressOf btnSave_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' Two static strings surround one data-bound slot, so it renders static 0, then the
            ' subject text, then static 1.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            ' The handler fills the slot each time a grid row is data-bound.
            AddHandler literal.DataBinding, AddressOf __DataBind__control7
            Return literal
        End Function

        ''' <summary>
        ''' Runs once per grid row while grd binds. Eval reads SubjectID from the current row,
        ''' FieldNames.SubjectName is applied to it, and the result goes into slot 0 formatted with
        ''' the current culture.
        ''' </summary>
        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(CObj(literal.BindingContainer), IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.SubjectName(MyBase.Eval("SubjectID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control6(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            ' The item template is instantiated for each row by __BuildControl__control6, which
            ' adds the subject literal to that row's cell.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "Subject"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Grade"
            ' Shows the row's Grade value as plain text; the Remark column below works the same
            ' way.
            field.DataField = "Grade"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Remark"
            field.DataField = "Remark"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            ' Three static strings surround two bound slots: the anchor start, ExamID,
            ' "&StdExamID=", StdExtExamID, and then the pencil image with the closing tag.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "    <a href=""ExtExamDetails.aspx?ExamID=")
            literal.SetStaticString(1, "&StdExamID=")
            literal.SetStaticString(2, """>" & vbCrLf & "    <img src=""../../images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "    </a>" & vbCrLf & "    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control12
            Return literal
        End Function

        ''' <summary>
        ''' Reads both values from the row's data item. For example, a row with ExamID E1 and
        ''' StdExtExamID X9 links to ExtExamDetails.aspx?ExamID=E1&amp;StdExamID=X9; the StdExamID
        ''' query key carries the StdExtExamID field.
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(CObj(literal.BindingContainer), IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(DataBinder.Eval(container.DataItem, "ExamID"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(DataBinder.Eval(container.DataItem, "StdExtExamID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control11(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control15() As LinkButton
            Dim linkButton As New LinkButton()
            linkButton.TemplateControl = Me
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "lbtnDelete"
            ' confirm returns false when the user cancels, which stops the postback, so no delete
            ' is raised.
            linkButton.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' CommandName "Delete" makes the GridView raise RowDeleting for the clicked row, which
            ' is handled by grd_Delete.
            linkButton.CommandName = "Delete"
            Dim parser As IParserAccessor = linkButton
            ' This icon path is rooted at /velveRia, unlike the relative path of the edit icon, so
            ' it only resolves when the site lives under that path.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return linkButton
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control14(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control15()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control4(ByVal columns As DataControlFieldCollection)
            Dim subjectField As TemplateField = __BuildControl__control5()
            columns.Add(subjectField)
            Dim gradeField As BoundField = __BuildControl__control8()
            columns.Add(gradeField)
            Dim remarkField As BoundField = __BuildControl__control9()
            columns.Add(remarkField)
            Dim editField As TemplateField = __BuildControl__control10()
            columns.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control13()
            columns.Add(deleteField)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Only the five columns added below are shown; otherwise the grid would also add a
            ' column for each data field.
            grid.AutoGenerateColumns = False
            ' ExamID is kept as each row's data key, so the delete handler can identify a row
            ' without showing that value.
            Dim keyNames As String() = New String(0) {}
            keyNames(0) = "ExamID"
            grid.DataKeyNames = keyNames
            __BuildControl__control4(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            Return grid
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim examIDField As HiddenField = __BuildControlhdnExamID()
            parser.AddParsedSubObject(examIDField)
            parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf))
            Dim extExamIDField As HiddenField = __BuildControlhdnExtExamID()
            parser.AddParsedSubObject(extExamIDField)
            ' Opens the read-only header table, which shows student ID, name and exam.
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "   " & vbCrLf & "  <table class=""adminlist"">     " & vbCrLf & "    <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIDBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            Dim studentIDValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(studentIDValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & " <tr>" & vbCrLf & "        <td>Name</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr> " & vbCrLf & "         <tr>" & vbCrLf & "        <td>Exam</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim examNameBox As TextBox = __BuildControltxtExamName()
            parser.AddParsedSubObject(examNameBox)
            ' Closes the header table and opens the entry table, whose caption row holds lbTable.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr> " & vbCrLf & "    " & vbCrLf & "    </table>   " & vbCrLf & "  " & vbCrLf & "    <table class=""adminlist""> " & vbCrLf & "    <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>      " & vbCrLf & "        <tbody> " & vbCrLf & "        " & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = __BuildControldopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>       " & vbCrLf & "<tr>" & vbCrLf & "<td>Grade</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim gradeBox As TextBox = __BuildControltxtGrade()
            parser.AddParsedSubObject(gradeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Remark</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim remarkBox As TextBox = __BuildControltxtRemark()
            parser.AddParsedSubObject(remarkBox)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tbody>" & vbCrLf & "<tfoot>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain client-side button that navigates to ExternalExams.aspx, so it
            ' posts nothing and triggers no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='ExternalExams.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tfoot>" & vbCrLf & "</table>   " & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "<hr />" & vbCrLf & "    "))
            ' The grid of saved rows comes last, below the form and a horizontal rule.
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(ByVal ctrl As myrecords_students_extexamdetails_aspx)
            ' Keeps the scroll position across postbacks, such as delete clicks in the grid
            ' further down the page.
            ctrl.MaintainScrollPositionOnPostBack = True
            ' Set during FrameworkInitialize, ahead of PreInit, which is the latest point where a
            ' master page can be assigned.
            ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            ctrl.Title = "Untitled Page"
            ' Called before the content template is registered, so any culture the page class sets
            ' is in effect while the controls are created.
            Me.InitializeCulture()
            ' This only registers the content; the builder runs when the master page instantiates
            ' its mainContent placeholder.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' Base setup runs first, then the string resource, control tree and dependencies, so
            ' the controls exist before any lifecycle event of the inherited page refers to them.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation, so form, query string and cookie values are checked for
            ' markup-like input when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1891598473
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Only delegates to the base class, which runs the whole page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the page for recording a student's external exams. The page has a student-ID row with a
' Find button, an error panel, an entry panel that starts hidden, and a grid of existing exam
' records with edit, details and delete columns. FrameworkInitialize drives construction:
' __BuildControlTree sets the master page and registers __BuildControlContent1 as the
' "mainContent" template. That template calls the __BuildControl functions in markup order, so
' literal HTML and server controls interleave into one well-formed table layout. Each builder
' stores its control in the page field of the same name, so the click, delete and editing handlers
' reached through Me act on these exact instances.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Inherits myRecords_Students_ExternalExams, whose fields and handlers the builders below
    ''' assign and wire, and serves requests as an IHttpHandler through ProcessRequest.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_externalexams_aspx
        Inherits myRecords_Students_ExternalExams
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across every instance in the application domain, so the dependency array is built
        ''' and wrapped only by the first instance constructed.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Built once in the constructor and handed to AddWrappedFileDependencies in
        ''' FrameworkInitialize on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myRecords/Students/ExternalExams.aspx"
            ' Later instances skip this block and reuse the already wrapped array stored in
            ' __fileDependencies.
            If Not __initialized Then
                ' Dim dependencies(3) gives four slots, indices 0 to 3: the page, its master page
                ' and the two source files, recorded as the files this page depends on.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Students/ExternalExams.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/ExternalExams.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and is assigned on every instance, not only the
            ' first.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Each __BuildControl function follows the same pattern: create the control, store it in
        ''' the matching field so handlers can reach it, set its ID and properties, and return it so
        ''' the caller can add it to its parent.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnExamID() As HiddenField
            Dim ctl As New HiddenField()
            hdnExamID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnExamID"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPercnt() As HiddenField
            Dim ctl As New HiddenField()
            hdnPercnt = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnPercnt"
            ' Starts at "0" when first rendered; on postback the posted form value replaces it.
            ctl.Value = "0"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctl As New Label()
            lblError = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblError"
            ' With view state off, error text shown in one response is not carried into the next
            ' postback, so the page must set it again whenever it wants it displayed.
            ctl.EnableViewState = False
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctl As New Panel()
            pnlError = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlError"
            ' Hidden until the page sets Visible to True, which also hides lblError since it is a
            ' child of this panel.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            ' Opens the system-message markup that the literal added after lblError closes; the
            ' two literals must stay paired around the label.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctl As New Label()
            lbTable = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbTable"
            ctl.Text = "Record External Exam Details for Student"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctl As New Label()
            lblinform = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblinform"
            ctl.Text = "Columns marked (*) are Required"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim ctl As New TextBox()
            txtStudentID = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtStudentID"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator5"
            ' Refers to the textbox by its ID string, so renaming txtStudentID without updating
            ' this value makes the validator fail to find its target at run time.
            ctl.ControlToValidate = "txtStudentID"
            ctl.ErrorMessage = "Required"
            ' Find, Submit and all three RequiredFieldValidators share the "Validator" group, so
            ' while pnlDisplay is visible, pressing Find also requires an exam and a date.
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            ' The "*" inner text is what the validator displays in place; ErrorMessage is kept for
            ' summary use.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim ctl As New Button()
            btnFind = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnFind"
            ctl.Text = "Find"
            ctl.ValidationGroup = "Validator"
            ctl.CssClass = "button"
            ' The button validates the "Validator" group before its Click event reaches
            ' btnFind_Click.
            AddHandler ctl.Click, AddressOf Me.btnFind_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim ctl As New TextBox()
            txtName = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtName"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            ' A read-only TextBox ignores posted values, so txtName keeps its text across
            ' postbacks only through view state.
            ctl.ReadOnly = True
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctl As New Label()
            Label1 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Label1"
            ctl.Text = "External Exam:"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            ' Placeholder entry: its empty Value equals the validator's default InitialValue, so
            ' leaving "-" selected makes RequiredFieldValidator4 fail.
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopExExam() As DropDownList
            Dim ctl As New DropDownList()
            dopExExam = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopExExam"
            ' Keeps the "-" item at index 0 when bound rows are added after it; binding the list a
            ' second time appends the bound rows again.
            ctl.AppendDataBoundItems = True
            ' Each bound row shows its ExamName and posts its ExamID as the selected value.
            ctl.DataTextField = "ExamName"
            ctl.DataValueField = "ExamID"
            ctl.Width = New Unit(135.0R, UnitType.Pixel)
            Me.__BuildControl__control2(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator4"
            ctl.ControlToValidate = "dopExExam"
            ctl.ErrorMessage = "Required"
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtLocation() As TextBox
            Dim ctl As New TextBox()
            txtLocation = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtLocation"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbdpexamdate() As Global.BasicFrame.WebControls.BasicDatePicker
            ' The date picker comes from the BasicFrame.WebControls library and is made read-only
            ' here.
            Dim ctl As New Global.BasicFrame.WebControls.BasicDatePicker()
            bdpexamdate = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "bdpexamdate"
            ctl.ReadOnly = True
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator3"
            ' Binds by ID string to the date picker above, in the same validation group as the
            ' other required fields.
            ctl.ControlToValidate = "bdpexamdate"
            ctl.ErrorMessage = "Required"
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtComment() As TextBox
            Dim ctl As New TextBox()
            txtComment = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtComment"
            ctl.Height = New Unit(50.0R, UnitType.Pixel)
            ' MultiLine mode renders as a textarea, 200 by 50 pixels.
            ctl.TextMode = TextBoxMode.MultiLine
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctl As New Button()
            btnSave = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnSave"
            ctl.Text = "Submit"
            ctl.CssClass = "button"
            ctl.ValidationGroup = "Validator"
            ' Submit validates the same group as Find before btnSave_Click runs.
            AddHandler ctl.Click, AddressOf Me.btnSave_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim ctl As New Panel()
            pnlDisplay = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlDisplay"
            ' Starts hidden, so the whole entry form, its validators and Submit are not rendered
            ' until the page makes the panel visible.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            ' The literal fragments build a two-column table around the controls; each open tag is
            ' closed by a later literal, so any new control must be inserted between the right
            ' fragments.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">       " & vbCrLf & "        <tbody>  " & vbCrLf & "        <tr>" & vbCrLf & "        <td>Name</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim nameBox As TextBox = Me.__BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>  " & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim examLabel As Label = Me.__BuildControlLabel1()
            parser.AddParsedSubObject(examLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim examList As DropDownList = Me.__BuildControldopExExam()
            parser.AddParsedSubObject(examList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim examValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(examValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>       " & vbCrLf & "<tr>" & vbCrLf & "<td>Location</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim locationBox As TextBox = Me.__BuildControltxtLocation()
            parser.AddParsedSubObject(locationBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Exam Date</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim datePicker As Global.BasicFrame.WebControls.BasicDatePicker = Me.__BuildControlbdpexamdate()
            parser.AddParsedSubObject(datePicker)
            Dim dateValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(dateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Comment</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim commentBox As TextBox = Me.__BuildControltxtComment()
            parser.AddParsedSubObject(commentBox)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tbody>" & vbCrLf & "<tfoot>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim saveButton As Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML rather than a server control, so it navigates to Default.aspx
            ' on the client without posting back or validating.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tfoot>" & vbCrLf & "</table> " & vbCrLf & "    "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' DataBoundLiteralControl(2, 1) holds two static strings and one bound slot, rendered
            ' as static 0, bound 0, static 1.
            Dim ctl As New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                    ")
            ctl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctl.DataBinding, AddressOf Me.__DataBind__control7
            Return ctl
        End Function

        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Me.Eval reads "ExtExamID" from the row item currently being bound and passes it to
            ' FieldNames.ExExamName; the result is converted to text with the current culture and
            ' fills slot 0.
            target.SetDataBoundString(0, Convert.ToString(Global.VelveRia.Classes.Utilities.FieldNames.ExExamName(Me.Eval("ExtExamID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control7()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            ' The template builder runs __BuildControl__control6 once per grid row; the Nothing
            ' argument means no values are extracted back from the template.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6), Nothing)
            field.HeaderText = "Exam Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Location"
            field.DataField = "Location"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Exam Date"
            ' No DataFormatString is set, so the date renders with the default formatting of the
            ' current culture.
            field.DataField = "ExamDate"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Comment "
            field.DataField = "comment"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            ' With three static strings and two bound slots, a row whose ExamID is 5 and StudentID
            ' is 12 renders a link to ExternalExams.aspx?ExamID=5&std=12 with a pencil image.
            Dim ctl As New DataBoundLiteralControl(3, 2)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "    <a href=""ExternalExams.aspx?ExamID=")
            ctl.SetStaticString(1, "&std=")
            ctl.SetStaticString(2, """>" & vbCrLf & "    <img src=""../../images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "    </a>" & vbCrLf & "    ")
            AddHandler ctl.DataBinding, AddressOf Me.__DataBind__control13
            Return ctl
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Both values come from the row's data item through DataBinder.Eval and are written
            ' into the link as plain text.
            target.SetDataBoundString(0, Convert.ToString(DataBinder.Eval(Container.DataItem, "ExamID"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(DataBinder.Eval(Container.DataItem, "StudentID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control13()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LinkButton
            Dim ctl As New LinkButton()
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnDetails"
            ' The "Edit" command name makes the GridView raise RowEditing, which grd_RowEditing
            ' receives along with the clicked row's index.
            ctl.CommandName = "Edit"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/add.png"" alt=""Exam Details"" />" & vbCrLf & "                    "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim detailsButton As LinkButton = Me.__BuildControl__control16()
            parser.AddParsedSubObject(detailsButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15), Nothing)
            field.HeaderText = "Details"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LinkButton
            Dim ctl As New LinkButton()
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnDelete"
            ' If the confirm dialog returns false, the postback is cancelled, so RowDeleting is
            ' raised only after the user agrees.
            ctl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The "Delete" command makes the GridView raise RowDeleting for grd_Delete, with the
            ' row's DataKeyNames values available in the event's Keys.
            ctl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = Me.__BuildControl__control19()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' The order of additions is the left-to-right column order: exam name, location, date,
        ''' comment, edit, details, delete. Any code indexing row cells by position depends on this
        ''' order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As DataControlFieldCollection)
            Dim examNameField As TemplateField = Me.__BuildControl__control5()
            __ctrl.Add(examNameField)
            Dim locationField As BoundField = Me.__BuildControl__control8()
            __ctrl.Add(locationField)
            Dim examDateField As BoundField = Me.__BuildControl__control9()
            __ctrl.Add(examDateField)
            Dim commentField As BoundField = Me.__BuildControl__control10()
            __ctrl.Add(commentField)
            Dim editField As TemplateField = Me.__BuildControl__control11()
            __ctrl.Add(editField)
            Dim detailsField As TemplateField = Me.__BuildControl__control14()
            __ctrl.Add(detailsField)
            Dim deleteField As TemplateField = Me.__BuildControl__control17()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctl As New GridView()
            grd = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "grd"
            ' Only the seven columns declared below appear; fields in the data source are not
            ' shown automatically.
            ctl.AutoGenerateColumns = False
            ' keyNames(1) gives two keys. The grid keeps ExamID and ExtExamID for each row,
            ' readable through grd.DataKeys, and the bound data must expose both fields.
            Dim keyNames(1) As String
            keyNames(0) = "ExamID"
            keyNames(1) = "ExtExamID"
            ctl.DataKeyNames = keyNames
            Me.__BuildControl__control4(ctl.Columns)
            ' Both handlers are needed because the grid is not bound through a data source
            ' control; without them, the Edit and Delete commands raise an exception.
            AddHandler ctl.RowDeleting, AddressOf Me.grd_Delete
            AddHandler ctl.RowEditing, AddressOf Me.grd_RowEditing
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The relative path is resolved from ~/myRecords/Students/, giving
            ' ~/Scripts/Scripts.js.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim examIdField As HiddenField = Me.__BuildControlhdnExamID()
            parser.AddParsedSubObject(examIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim percentField As HiddenField = Me.__BuildControlhdnPercnt()
            parser.AddParsedSubObject(percentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  <table class=""adminlist"">" & vbCrLf & "     <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = Me.__BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = Me.__BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "    <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIdBox As TextBox = Me.__BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            Dim studentIdValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(studentIdValidator)
            ' The Search link is client-only: it calls popSecondaryLarge to open the student
            ' search with lookup=Y, without a postback.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As Button = Me.__BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "    " & vbCrLf & "    </table>" & vbCrLf & "    "))
            Dim displayPanel As Panel = Me.__BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "<hr />" & vbCrLf & "    "))
            Dim grid As GridView = Me.__BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_externalexams_aspx)
            ' Keeps the browser's scroll position across the Find, Submit and grid postbacks.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The master page has to be chosen at this early stage; assigning MasterPageFile after
            ' PreInit raises an error.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Runs before the content template is built, so the culture it sets is the
            ' CurrentCulture later used by the data-binding conversions.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iRecord.master; the controls
            ' from __BuildControlContent1 are placed there.
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: the base class is initialised first, then the control tree is built,
            ' then dependencies are registered and request validation is switched on.
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Request validation checks form, query and cookie values for markup when they are
            ' first read.
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value that identifies this page type to the framework, including when
            ' matching posted view state; changing it makes view state from earlier responses
            ' unusable.
            Return -1463761405
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Hands the request to the base page, which runs the full page life cycle that calls
            ' FrameworkInitialize and the handlers wired above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the teacher attendance page's control tree. It places a class, year, term and date
' selection panel and an attendance grid into two content templates of a master page, and routes
' their events to handlers inherited from the base type. The constructor fills the shared
' dependency list only on the first construction of the type. FrameworkInitialize then builds the
' tree, registers those dependencies and turns on request validation. Each builder method creates
' one control, stores it in the matching inherited field, sets its properties and returns it, so
' the parent builder can append it in markup order.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState gives the inherited handlers access to session state.
    ''' IHttpHandler lets this type serve the request through ProcessRequest.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_attend_default_aspx
        Inherits myTeacher_Attend_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across every instance of the page in the application domain. It turns true after
        ''' the first constructor run, so later instances reuse __fileDependencies instead of
        ''' rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped result of GetWrappedFileDependencies. FrameworkInitialize hands it to
        ''' AddWrappedFileDependencies on every instance, not only the first.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set before anything else so the page knows its own application-relative location for
            ' the rest of construction.
            Me.AppRelativeVirtualPath = "~/myTeacher/Attend/Default.aspx"
            If Not __initialized Then
                ' A Visual Basic array bound of 3 is the upper index, so this array has four
                ' slots, 0 through 3, matching the four assignments below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Attend/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Attend/Default.aspx.cs"
                ' The four tracked files are the page markup, the master page and the two code
                ' files behind them.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This runs on every construction, outside the one-time block, so each request gets
            ' the timeout. The value is in seconds, as ScriptTimeout uses.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim field As New HiddenField()
            hdnStudentID = field
            field.TemplateControl = Me
            field.ID = "hdnStudentID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim field As New HiddenField()
            hdnClassID = field
            field.TemplateControl = Me
            field.ID = "hdnClassID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            ' AddParsedSubObject appends children in call order, so the order of these calls is
            ' the rendered order.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim studentField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim classField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf & "        Attendance" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim lbl As New Label()
            lbTable = lbl
            ' The theme skin is applied first. The ID, Text and other properties set afterwards
            ' therefore win over any skin values.
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTable"
            lbl.Text = "Student Attendance Records"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim lbl As New Label()
            lblinform = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblinform"
            lbl.Text = "Click on the present checkbox to mark as present"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim lbl As New Label()
            Label2 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            lbl.Text = "Class:"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlClassPlaceholderItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlClassItems(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControlClassPlaceholderItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim list As New DropDownList()
            dopClass = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopClass"
            ' With AppendDataBoundItems on, binding class rows adds them after the "-" placeholder
            ' instead of clearing the list first. Each bound row shows ClassName and posts
            ' ClassID.
            list.AppendDataBoundItems = True
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            list.Width = New Unit(150.0R, UnitType.Pixel)
            __BuildControlClassItems(list.Items)
            ' AutoPostBack is not set here. A change of class therefore raises
            ' dopClass_SelectedIndexChanged only on the next postback, for example when Continue
            ' is clicked.
            AddHandler list.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' ControlToValidate names the class list by its ID. Because it shares the "Validator"
            ' group with btnContinue, only that button triggers this check.
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The "*" child becomes the validator's display text beside the list, while
            ' ErrorMessage holds "Required".
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim list As New DropDownList()
            drpCurrentAcademicYear = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentAcademicYear"
            list.DataTextField = "AcademicYear"
            list.DataValueField = "AcademicYear"
            ' Disabled, so the user cannot pick a year. Browsers do not submit disabled select
            ' elements, so no posted value comes back from this list.
            list.Enabled = False
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim list As New DropDownList()
            drpCurrentTerm = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentTerm"
            list.DataTextField = "TermName"
            ' Like the year list it is read-only. Bound rows show TermName and carry TermID as the
            ' value.
            list.DataValueField = "TermID"
            list.Enabled = False
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim lbl As New Label()
            lblBeginDate = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblBeginDate"
            lbl.Text = "Attendance Date:"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbdpDate() As BasicFrame.WebControls.BasicDatePicker
            Dim picker As New BasicFrame.WebControls.BasicDatePicker()
            bdpDate = picker
            DirectCast(picker, Control).ApplyStyleSheetSkin(Me)
            DirectCast(picker, Control).ID = "bdpDate"
            picker.DateFormat = "ddd, d. MMMM (yyyy)"
            picker.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            ' Requires a value in the date picker before Continue can proceed, in the same
            ' "Validator" group as the class check.
            validator.ControlToValidate = "bdpDate"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim btn As New Button()
            btnContinue = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnContinue"
            btn.Text = "Continue"
            btn.CssClass = "button"
            ' The ValidationGroup limits client and server validation on this click to the two
            ' RequiredFieldValidators tagged "Validator".
            btn.ValidationGroup = "Validator"
            AddHandler btn.Click, AddressOf Me.btnContinue_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim pnl As New Panel()
            pnlClassDetails = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlClassDetails"
            pnl.Visible = True
            Dim parser As IParserAccessor = pnl
            ' Raw HTML literals are interleaved with server controls. Reordering or dropping any
            ' call here changes the table's row and cell nesting in the output.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>               " & vbCrLf & "  <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                        " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim yearList As DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim termList As DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & " <tr>" & vbCrLf & "                    <td>"))
            Dim dateLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim datePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControlbdpDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(dateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim continueButton As Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Cancel is plain HTML, not a server control. It navigates to the parent folder's
            ' Default.aspx in script, with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnMarkAll() As Button
            Dim btn As New Button()
            btnMarkAll = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnMarkAll"
            btn.Text = "Mark All"
            btn.CssClass = "button"
            ' Mark All starts hidden. It and Unmark All render only after server code sets Visible
            ' to True.
            btn.Visible = False
            AddHandler btn.Click, AddressOf Me.btnMarkAll_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnUnmarkAll() As Button
            Dim btn As New Button()
            btnUnmarkAll = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnUnmarkAll"
            btn.Text = "Unmark All"
            btn.CssClass = "button"
            btn.Visible = False
            AddHandler btn.Click, AddressOf Me.btnUnmarkAll_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRowNumberLiteral() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot. The literal renders static 0, then bound
            ' 0, then static 1, so each cell is whitespace around the row number.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBindRowNumber
            Return literal
        End Function

        Public Sub __DataBindRowNumber(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            ' BindingContainer here is the grid row, which implements IDataItemContainer. The cast
            ' fails if this literal is bound outside such a row.
            Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts from zero across the whole data source, not per page. With
            ' PageSize 25, the first row of page two has index 25 and shows "26".
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlRowNumberTemplate(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControlRowNumberLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' No extract method is supplied, so the row number column is display-only and
            ' contributes nothing to two-way value extraction.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlRowNumberTemplate), Nothing)
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlStudentIDField() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlStudentNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentName"
            field.HeaderText = "Student Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkPresent() As CheckBox
            Dim box As New CheckBox()
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "chkPresent"
            AddHandler box.DataBinding, AddressOf Me.__DataBindingchkPresent
            Return box
        End Function

        Public Sub __DataBindingchkPresent(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim box As CheckBox = DirectCast(sender, CheckBox)
            Dim container As IDataItemContainer = DirectCast(box.BindingContainer, IDataItemContainer)
            ' GetDataItem returns the item currently being bound. When no item is bound, Checked
            ' keeps its existing or posted state. A Present value that is DBNull or not Boolean
            ' makes DirectCast throw.
            If Me.Page.GetDataItem() IsNot Nothing Then
                box.Checked = DirectCast(Me.Eval("Present"), Boolean)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlPresentTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As CheckBox = __BuildControlchkPresent()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Public Function __ExtractValuesPresentTemplate(ByVal container As Control) As IOrderedDictionary
            Dim box As CheckBox = DirectCast(container.FindControl("chkPresent"), CheckBox)
            Dim values As New OrderedDictionary()
            If box IsNot Nothing Then
                values("Present") = box.Checked
            End If
            Return values
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPresentField() As TemplateField
            Dim field As New TemplateField()
            ' Giving both a build and an extract method makes the Present column take part in
            ' two-way value extraction through __ExtractValuesPresentTemplate.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlPresentTemplate), New ExtractTemplateValuesMethod(AddressOf __ExtractValuesPresentTemplate))
            field.HeaderText = "Present"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlSaveButtonStyle(ByVal buttonStyle As Style)
            buttonStyle.CssClass = "button"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveField() As CommandField
            Dim field As New CommandField()
            field.ButtonType = ButtonType.Button
            field.SelectText = "Save"
            field.ControlStyle.CssClass = "button"
            field.ShowSelectButton = True
            __BuildControlSaveButtonStyle(field.ControlStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlAttendanceColumns(ByVal columns As DataControlFieldCollection)
            Dim rowNumberField As TemplateField = __BuildControlRowNumberField()
            columns.Add(rowNumberField)
            Dim studentIDField As BoundField = __BuildControlStudentIDField()
            columns.Add(studentIDField)
            Dim studentNameField As BoundField = __BuildControlStudentNameField()
            columns.Add(studentNameField)
            Dim presentField As TemplateField = __BuildControlPresentField()
            columns.Add(presentField)
            Dim saveField As CommandField = __BuildControlSaveField()
            columns.Add(saveField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdAttendance() As GridView
            Dim grid As New GridView()
            grdAttendance = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdAttendance"
            grid.AllowPaging = True
            grid.AutoGenerateColumns = False
            ' Two key names. The grid keeps both per row in DataKeys, so the bound data must
            ' contain AttendanceID and StudentID columns for binding to succeed.
            Dim keyNames(1) As String
            keyNames(0) = "AttendanceID"
            keyNames(1) = "StudentID"
            grid.DataKeyNames = keyNames
            ' Paging is on with 25 rows per page. Page clicks raise PageIndexChanging, routed to
            ' grdAttendance_PageIndexChanging.
            grid.PageSize = 25
            __BuildControlAttendanceColumns(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf Me.grdAttendance_PageIndexChanging
            AddHandler grid.SelectedIndexChanging, AddressOf Me.grdAttendance_SelectedIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmitAll() As Button
            Dim btn As New Button()
            btnSubmitAll = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSubmitAll"
            btn.Text = "[ Save All ]"
            btn.CssClass = "button"
            btn.Visible = False
            AddHandler btn.Click, AddressOf Me.btnSubmitAll_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlAttendance() As Panel
            Dim pnl As New Panel()
            pnlAttendance = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlAttendance"
            pnl.Visible = True
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table><tr>" & vbCrLf & "<td align=""center"" colspan=""2"">" & vbCrLf & "    "))
            Dim markAllButton As Button = __BuildControlbtnMarkAll()
            parser.AddParsedSubObject(markAllButton)
            parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & " <td  align=""center"" colspan=""3"">"))
            Dim unmarkAllButton As Button = __BuildControlbtnUnmarkAll()
            parser.AddParsedSubObject(unmarkAllButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrdAttendance()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim submitAllButton As Button = __BuildControlbtnSubmitAll()
            parser.AddParsedSubObject(submitAllButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return pnl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim detailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim attendancePanel As Panel = __BuildControlpnlAttendance()
            parser.AddParsedSubObject(attendancePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myteacher_attend_default_aspx)
            page.MaintainScrollPositionOnPostBack = True
            page.MasterPageFile = "~/myTeacher/iTeacher.master"
            page.Title = "Untitled Page"
            ' InitializeCulture runs here, before any content template is registered.
            Me.InitializeCulture()
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -707413080
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the server controls of the teacher attendance page at run time and hands request handling
' to the ASP.NET page base it inherits from. The constructor fills shared string-resource and
' file-dependency state for the first instance only, and FrameworkInitialize reads that state
' before it builds the tree. FrameworkInitialize calls __BuildControlTree, which registers a
' template for the master page's "mainContent" region. That template adds two hidden fields and
' two panels. The first panel holds the read-only year and term lists, the date picker and
' Continue. The second holds Mark All, Unmark All, the paged attendance grid and Save All. Each
' builder stores its new control in the inherited field of the same name, so event handlers on the
' base class can reach it.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Page class for ~/myRecords/Teacher/TeacherAttendance.aspx. It only builds controls and
    ''' connects the base class's handlers, such as btnContinue_Click and
    ''' grdAttendance_SelectedIndexChanging, to their events.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_teacherattendance_aspx
        Inherits myRecords_Teacher_TeacherAttendance
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances, so the resource read and the dependency wrapping happen once
        ''' for the type rather than once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize on every instance, which is
        ''' why it must be filled before the first control tree is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the markup, master page and their code files, added to every instance's
        ''' dependencies so that a change to any of them invalidates the page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Teacher/TeacherAttendance.aspx"
            ' Skipped once __initialized is True, so later instances reuse the shared values. The
            ' flag is set only after both values are stored.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' The bound 3 gives four slots, indexes 0 to 3, one for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/TeacherAttendance.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Teacher/TeacherAttendance.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds. It is set on every instance, outside the
            ' one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim hiddenField As New HiddenField()
            ' Assigning the inherited field is what lets base-class code read hdnStudentID.Value.
            ' The caller still has to add the returned control to a parent before it renders or
            ' posts back.
            hdnStudentID = hiddenField
            hiddenField.TemplateControl = Me
            hiddenField.ID = "hdnStudentID"
            Return hiddenField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim hiddenField As New HiddenField()
            ' Same pattern as hdnStudentID. The field is filled here and the control is placed
            ' into the content template by __BuildControlContent1.
            hdnClassID = hiddenField
            hiddenField.TemplateControl = Me
            hiddenField.ID = "hdnClassID"
            Return hiddenField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim tableLabel As New Label()
            lbTable = tableLabel
            ' The stylesheet skin is applied before the properties below are set, so values set
            ' here override any skin values.
            tableLabel.ApplyStyleSheetSkin(Me)
            tableLabel.ID = "lbTable"
            tableLabel.Text = "Teacher Attendance Records"
            Return tableLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim informLabel As New Label()
            lblinform = informLabel
            informLabel.ApplyStyleSheetSkin(Me)
            informLabel.ID = "lblinform"
            informLabel.Text = "Click on the present checkbox to mark as present"
            Return informLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim yearList As New DropDownList()
            drpCurrentAcademicYear = yearList
            yearList.ApplyStyleSheetSkin(Me)
            yearList.ID = "drpCurrentAcademicYear"
            ' Text and value both use AcademicYear, so SelectedValue equals the displayed year.
            yearList.DataTextField = "AcademicYear"
            yearList.DataValueField = "AcademicYear"
            ' Disabled, so the list only shows the selection made by server code and the user
            ' cannot change it.
            yearList.Enabled = False
            Return yearList
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim termList As New DropDownList()
            drpCurrentTerm = termList
            termList.ApplyStyleSheetSkin(Me)
            termList.ID = "drpCurrentTerm"
            termList.DataTextField = "TermName"
            ' Shows TermName but posts TermID, so SelectedValue is the ID. The year list differs
            ' here, because its text and value match.
            termList.DataValueField = "TermID"
            termList.Enabled = False
            Return termList
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim dateLabel As New Label()
            lblBeginDate = dateLabel
            dateLabel.ApplyStyleSheetSkin(Me)
            dateLabel.ID = "lblBeginDate"
            dateLabel.Text = "Attendance Date:"
            Return dateLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbdpDate() As BasicFrame.WebControls.BasicDatePicker
            Dim datePicker As New BasicFrame.WebControls.BasicDatePicker()
            bdpDate = datePicker
            ' The casts call the Control members explicitly on the third-party picker type.
            CType(datePicker, Control).ApplyStyleSheetSkin(Me)
            CType(datePicker, Control).ID = "bdpDate"
            ' Shows the abbreviated weekday, the day without a leading zero, the full month name,
            ' and the four-digit year in parentheses.
            datePicker.DateFormat = "ddd, d. MMMM (yyyy)"
            datePicker.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            Return datePicker
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            ' Refers to the picker by the ID set in __BuildControlbdpDate. If either ID is
            ' renamed, the other must change with it, or validation fails to find its target.
            validator.ControlToValidate = "bdpDate"
            validator.ErrorMessage = "Required"
            ' Shares the "Validator" group with btnContinue. Continue therefore requires a date,
            ' and buttons without this group do not check this validator.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The "*" becomes the validator's inner content and is what shows beside the picker.
            ' ErrorMessage is left for a validation summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim continueButton As New Button()
            btnContinue = continueButton
            continueButton.ApplyStyleSheetSkin(Me)
            continueButton.ID = "btnContinue"
            continueButton.Text = "Continue"
            continueButton.CssClass = "button"
            continueButton.ValidationGroup = "Validator"
            ' The click runs btnContinue_Click only after the "Validator" group passes on the
            ' server.
            AddHandler continueButton.Click, AddressOf Me.btnContinue_Click
            Return continueButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim detailsPanel As New Panel()
            pnlClassDetails = detailsPanel
            detailsPanel.TemplateControl = Me
            detailsPanel.ApplyStyleSheetSkin(Me)
            detailsPanel.ID = "pnlClassDetails"
            detailsPanel.Visible = True
            Dim parser As IParserAccessor = detailsPanel
            ' The panel's content alternates raw table HTML and controls. The order of the
            ' AddParsedSubObject calls is the rendered order, so moving a call moves that control
            ' to another table cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            ' Each child builder also sets its inherited field as a side effect. Calling them here
            ' is therefore what makes lbTable, lblinform and the rest non-null.
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>            " & vbCrLf & "                         " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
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
            ' Cancel is a plain HTML button. It leaves for Default.aspx on the client, with no
            ' postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return detailsPanel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnMarkAll() As Button
            Dim markButton As New Button()
            btnMarkAll = markButton
            markButton.ApplyStyleSheetSkin(Me)
            markButton.ID = "btnMarkAll"
            markButton.Text = "Mark All"
            markButton.CssClass = "button"
            ' Starts hidden, so it appears only if server code makes it visible, for example after
            ' the grid is loaded.
            markButton.Visible = False
            AddHandler markButton.Click, AddressOf Me.btnMarkAll_Click
            Return markButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnUnmarkAll() As Button
            Dim unmarkButton As New Button()
            btnUnmarkAll = unmarkButton
            unmarkButton.ApplyStyleSheetSkin(Me)
            unmarkButton.ID = "btnUnmarkAll"
            unmarkButton.Text = "Unmark All"
            unmarkButton.CssClass = "button"
            ' Hidden at first, like btnMarkAll.
            unmarkButton.Visible = False
            AddHandler unmarkButton.Click, AddressOf Me.btnUnmarkAll_Click
            Return unmarkButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRowNumber() As DataBoundLiteralControl
            ' Two static strings and one bound slot. It renders static 0, then the row number,
            ' then static 1.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBindRowNumber
            Return literal
        End Function

        Public Sub __DataBindRowNumber(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer is the grid row. The cast to IDataItemContainer is what gives
            ' access to the row's position in the data.
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts from zero, so 1 is added. With paging, the index runs through
            ' the whole data source, so the first row of page 2 at PageSize 25 has index 25 and
            ' shows "26".
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlRowNumberTemplate(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControlRowNumber()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' No extract method is passed, because the row number is display-only and gives
            ' nothing back to two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlRowNumberTemplate), Nothing)
            ' Horizontal centring is applied to the data cells only, through ItemStyle. The header
            ' keeps its default alignment.
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTeacherIDField() As BoundField
            Dim field As New BoundField()
            ' The data source must expose a TeacherID field, which is also the second data key of
            ' the grid.
            field.DataField = "TeacherID"
            field.HeaderText = "Teacher ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTeacherNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "TeacherName"
            field.HeaderText = "Teacher Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkPresent() As CheckBox
            Dim presentBox As New CheckBox()
            presentBox.TemplateControl = Me
            presentBox.ApplyStyleSheetSkin(Me)
            presentBox.ID = "chkPresent"
            ' Checked is set only when the row binds, not when the box is built. After a postback
            ' without rebinding, the box keeps its posted state.
            AddHandler presentBox.DataBinding, AddressOf Me.__DataBindingchkPresent
            Return presentBox
        End Function

        Public Sub __DataBindingchkPresent(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim presentBox As CheckBox = CType(sender, CheckBox)
            Dim container As IDataItemContainer = CType(presentBox.BindingContainer, IDataItemContainer)
            ' Eval runs only when the current data item is not null. The "Present" value must be
            ' something CBool accepts, such as a Boolean, a number or "True"/"False" text, or the
            ' cast throws.
            If Me.Page.GetDataItem() IsNot Nothing Then
                presentBox.Checked = CBool(MyBase.Eval("Present"))
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlPresentTemplate(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim presentBox As CheckBox = __BuildControlchkPresent()
            parser.AddParsedSubObject(presentBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Function __ExtractValuesPresentTemplate(ByVal __container As Control) As System.Collections.Specialized.IOrderedDictionary
            ' Searches within the row cell passed in. If the box is not found, an empty dictionary
            ' is returned rather than an error.
            Dim presentBox As CheckBox = CType(__container.FindControl("chkPresent"), CheckBox)
            Dim values As New System.Collections.Specialized.OrderedDictionary()
            If presentBox IsNot Nothing Then
                ' Uses the same "Present" name that __DataBindingchkPresent read with Eval, so
                ' two-way binding returns the checkbox state under the field it came from.
                values(CObj("Present")) = presentBox.Checked
            End If
            Return values
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPresentField() As TemplateField
            Dim field As New TemplateField()
            ' Pairs the build method with the extract method, which lets the grid collect Present
            ' values from this column's rows.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlPresentTemplate), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValuesPresentTemplate))
            field.HeaderText = "Present"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlSaveButtonStyle(ByVal __ctrl As Style)
            ' The Save column's ControlStyle receives the "button" class here as well as in
            ' __BuildControlSaveField, so the final class is "button" either way.
            __ctrl.CssClass = "button"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSaveField() As CommandField
            Dim field As New CommandField()
            ' A Select button labelled "Save". Clicking it raises the grid's SelectedIndexChanging
            ' event, so saving one row is done by grdAttendance_SelectedIndexChanging and not by
            ' an update command.
            field.ButtonType = ButtonType.Button
            field.SelectText = "Save"
            field.ControlStyle.CssClass = "button"
            field.ShowSelectButton = True
            __BuildControlSaveButtonStyle(field.ControlStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlAttendanceColumns(ByVal __ctrl As DataControlFieldCollection)
            ' The columns are added in display order: No, Teacher ID, Teacher Name, Present, Save.
            ' Any code that reads row cells by index depends on this order.
            Dim rowNumberField As TemplateField = __BuildControlRowNumberField()
            __ctrl.Add(rowNumberField)
            Dim teacherIDField As BoundField = __BuildControlTeacherIDField()
            __ctrl.Add(teacherIDField)
            Dim teacherNameField As BoundField = __BuildControlTeacherNameField()
            __ctrl.Add(teacherNameField)
            Dim presentField As TemplateField = __BuildControlPresentField()
            __ctrl.Add(presentField)
            Dim saveField As CommandField = __BuildControlSaveField()
            __ctrl.Add(saveField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdAttendance() As GridView
            Dim grid As New GridView()
            grdAttendance = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdAttendance"
            grid.AllowPaging = True
            grid.AutoGenerateColumns = False
            ' Two keys are stored per row in view state. Handlers can read AttendanceID and
            ' TeacherID from DataKeys without visible columns, and the bound data must supply both
            ' fields or binding throws.
            Dim keyNames(1) As String
            keyNames(0) = "AttendanceID"
            keyNames(1) = "TeacherID"
            grid.DataKeyNames = keyNames
            ' No DataSourceID is set. Paging at 25 rows therefore takes effect only when
            ' grdAttendance_PageIndexChanging sets the new PageIndex and binds again.
            grid.PageSize = 25
            __BuildControlAttendanceColumns(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf Me.grdAttendance_PageIndexChanging
            ' This event fires for the per-row Save button, because that button is a Select
            ' command.
            AddHandler grid.SelectedIndexChanging, AddressOf Me.grdAttendance_SelectedIndexChanging
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmitAll() As Button
            Dim submitButton As New Button()
            btnSubmitAll = submitButton
            submitButton.ApplyStyleSheetSkin(Me)
            submitButton.ID = "btnSubmitAll"
            submitButton.Text = "[ Save All ]"
            submitButton.CssClass = "button"
            ' Hidden at first, like btnMarkAll and btnUnmarkAll.
            submitButton.Visible = False
            AddHandler submitButton.Click, AddressOf Me.btnSubmitAll_Click
            Return submitButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlAttendance() As Panel
            Dim attendancePanel As New Panel()
            pnlAttendance = attendancePanel
            attendancePanel.TemplateControl = Me
            attendancePanel.ApplyStyleSheetSkin(Me)
            attendancePanel.ID = "pnlAttendance"
            attendancePanel.Visible = True
            Dim parser As IParserAccessor = attendancePanel
            ' The five-column layout puts Mark All over two columns and Unmark All over three,
            ' then spans all five for the grid and Save All.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table><tr>" & vbCrLf & "<td align=""center"" colspan=""2"">" & vbCrLf & "    "))
            Dim markButton As Button = __BuildControlbtnMarkAll()
            parser.AddParsedSubObject(markButton)
            parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & " <td  align=""center"" colspan=""3"">"))
            Dim unmarkButton As Button = __BuildControlbtnUnmarkAll()
            parser.AddParsedSubObject(unmarkButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            ' Building the grid also fills grdAttendance and attaches its paging and selection
            ' handlers.
            Dim grid As GridView = __BuildControlgrdAttendance()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim submitButton As Button = __BuildControlbtnSubmitAll()
            parser.AddParsedSubObject(submitButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return attendancePanel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' The hidden fields are placed before both panels, inside the same content template.
            ' Hiding either panel does not remove them from the posted form.
            Dim studentField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            ' Both panels start visible. Showing only one of them at a time depends on server code
            ' changing Visible.
            Dim detailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim attendancePanel As Panel = __BuildControlpnlAttendance()
            parser.AddParsedSubObject(attendancePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_teacherattendance_aspx)
            ' MasterPageFile is set here, during FrameworkInitialize. This is before PreInit,
            ' which is the latest point at which the framework allows it to change.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is set up before any control exists, so later culture-dependent work uses
            ' the request's culture. This includes the CurrentCulture formatting of row numbers.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iRecord.master, or the master
            ' page cannot place this content.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first. The string resource pointer is then set before
            ' __BuildControlTree, because the tree's literal text is resolved against it.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so posted form, query string and cookie values are
            ' checked when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value identifying this page type. The framework uses it when checking that
            ' posted view state belongs to this page.
            Return 1220770231
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the page base, which runs the whole page life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

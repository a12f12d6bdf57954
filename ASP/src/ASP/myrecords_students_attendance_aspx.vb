' Builds the whole control tree of the student attendance page on every request and wires its
' events to handlers inherited from myRecords_Students_Attendance. FrameworkInitialize drives the
' build: __BuildControlTree sets the master page and registers __BuildControlContent1 for the
' mainContent placeholder, which assembles two panels from the smaller builder functions. The
' first panel collects a class in dopClass and a date in bdpDate, both checked by the Validator
' group before btnContinue posts back. The second panel holds grdAttendance, whose five columns
' number each row, show student ID and name, carry a two-way Present checkbox and offer a per-row
' Save button. Top-level named controls are stored in same-named inherited fields so handlers can
' reach them, while chkPresent repeats per row and must be found through its row. The shared
' fields are filled by the first constructor run and reused by every later instance.
Imports System.Collections.Specialized
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_attendance_aspx
        Inherits Global.myRecords_Students_Attendance
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set True at the end of the first constructor run; until then each new instance rebuilds
        ''' the shared dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; the constructor only ever
        ''' assigns Nothing to it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four paths listed in the constructor, registered with
        ''' AddWrappedFileDependencies on every request so edits to the page, its master or their
        ''' code files are tracked.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the once-only block, because the path is per-instance
            ' state while the dependency list is shared.
            Me.AppRelativeVirtualPath = "~/myRecords/Students/Attendance.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB array bounds are inclusive, so dependencies(3) has four slots, indices 0 to
                ' 3, one per file below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Students/Attendance.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/Attendance.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The timeout is in seconds and belongs to the current request's server object, so it
            ' is assigned on every construction rather than inside the once-only block.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            ' The hidden field's value travels in the posted form, so whatever server code stores
            ' here is available again on the next postback; unlike the visible controls, no skin
            ' is applied.
            Dim ctrl As New HiddenField()
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ' ApplyStyleSheetSkin runs before ID and Text are assigned, so a style-sheet theme
            ' skin supplies defaults and the explicit values below override it; the same order
            ' holds in every builder that calls it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Student Attendance Records"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Click on the present checkbox to mark as present"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            ' The placeholder "-" item has an empty Value; RequiredFieldValidator2 keeps the
            ' default empty InitialValue, so leaving dopClass on this item fails validation.
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' Keeps the "-" item at the top when the list is data bound; without it binding would
            ' replace Items and the list would open on the first real class, which always passes
            ' the required check.
            ctrl.AppendDataBoundItems = True
            ' Each bound row must supply ClassName and ClassID columns, or binding throws.
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            __BuildControl__control2(ctrl.Items)
            ' AutoPostBack is not set, so this handler runs only on the next postback that happens
            ' after the selection changed, such as a click on btnContinue.
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate takes the ID of a control in the same naming container; dopClass
            ' sits in the same panel.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' Shares the Validator group with RequiredFieldValidator1 and btnContinue, so only
            ' that button triggers these two checks; the grid and bulk buttons validate the
            ' default group instead.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" literal becomes the validator's inner content, so an asterisk is shown
            ' beside the field while ErrorMessage stays available to a validation summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim ctrl As New DropDownList()
            drpCurrentAcademicYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentAcademicYear"
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "AcademicYear"
            ' Disabled lists are display-only: browsers do not post disabled fields, so the
            ' selection survives postbacks only through view state and whatever code binds the
            ' list.
            ctrl.Enabled = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim ctrl As New DropDownList()
            drpCurrentTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentTerm"
            ctrl.DataTextField = "TermName"
            ' Shows TermName but keeps TermID as the value, so SelectedValue yields the ID.
            ctrl.DataValueField = "TermID"
            ctrl.Enabled = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim ctrl As New Label()
            lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Attendance Date:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbdpDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            bdpDate = ctrl
            DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
            DirectCast(ctrl, Control).ID = "bdpDate"
            ' Renders the abbreviated weekday, the day without a leading zero, a dot, the full
            ' month name and the four-digit year in parentheses.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' Shares the Validator group, so an empty date blocks btnContinue the same way the "-"
            ' class does.
            ctrl.ControlToValidate = "bdpDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim ctrl As New Button()
            btnContinue = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnContinue"
            ctrl.Text = "Continue"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            ' A button with a ValidationGroup validates that group before raising Click, but on
            ' the server Click still runs when validation fails, so btnContinue_Click has to check
            ' IsValid itself.
            AddHandler ctrl.Click, AddressOf Me.btnContinue_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim ctrl As New Panel()
            pnlClassDetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlClassDetails"
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' The order of AddParsedSubObject calls is the render order, so each literal opens the
            ' table markup that the next control sits in; moving a call moves the control out of
            ' its cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim titleLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(titleLabel)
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
            ' Cancel is a plain client-side input that navigates to Default.aspx without posting
            ' back, so no validation and no server handler runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnMarkAll() As Button
            Dim ctrl As New Button()
            btnMarkAll = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnMarkAll"
            ctrl.Text = "Mark All"
            ctrl.CssClass = "button"
            ' All three bulk buttons start hidden on each request's fresh tree; they render only
            ' after server code sets Visible to True.
            ctrl.Visible = False
            AddHandler ctrl.Click, AddressOf Me.btnMarkAll_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnUnmarkAll() As Button
            Dim ctrl As New Button()
            btnUnmarkAll = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnUnmarkAll"
            ctrl.Text = "Unmark All"
            ctrl.CssClass = "button"
            ctrl.Visible = False
            AddHandler ctrl.Click, AddressOf Me.btnUnmarkAll_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot; rendering interleaves them as static 0,
            ' bound 0, static 1, so the row number sits between the two whitespace runs.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                   ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control7
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs as each grid row binds; the literal's BindingContainer is the row, which implements
        ''' IDataItemContainer.
        ''' </summary>
        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts across the whole data source, not within the page: with
            ' PageSize 25 the first row of page two has index 25 and shows 26. The current culture
            ' formats the number.
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item template body for the No column, called once per row to add its numbering literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            ' No extract method is given, so the number column contributes nothing to two-way
            ' binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            ' Needs a StudentID column in the bound data; the same column is also one of the
            ' grid's DataKeyNames.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentName"
            field.HeaderText = "Student Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' The same ID repeats in every row; each grid row is its own naming container, so
            ' lookups go through the row, as __ExtractValues__control11 does.
            ctrl.ID = "chkPresent"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control12
            Return ctrl
        End Function

        Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As CheckBox = DirectCast(sender, CheckBox)
            Dim container As IDataItemContainer = DirectCast(target.BindingContainer, IDataItemContainer)
            ' Skips the assignment when the row's data item is Nothing, leaving Checked at its
            ' prior value.
            If Me.Page.GetDataItem() IsNot Nothing Then
                ' Eval reads Present from the current data item; DirectCast needs an actual
                ' Boolean, so a DBNull or integer value in Present throws InvalidCastException.
                target.Checked = DirectCast(Me.Eval("Present"), Boolean)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim presentBox As CheckBox = __BuildControl__control12()
            parser.AddParsedSubObject(presentBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Function __ExtractValues__control11(ByVal __container As Control) As IOrderedDictionary
            ' FindControl searches only the container passed in, so each call reads the checkbox
            ' of that one row.
            Dim presentBox As CheckBox = DirectCast(__container.FindControl("chkPresent"), CheckBox)
            Dim values As New OrderedDictionary()
            ' When the checkbox is absent the dictionary comes back empty and that row reports no
            ' Present value.
            If presentBox IsNot Nothing Then
                values("Present") = presentBox.Checked
            End If
            Return values
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            ' Supplying the extract method makes the template two-way: the grid can read Present
            ' back from a row through __ExtractValues__control11.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), New ExtractTemplateValuesMethod(AddressOf __ExtractValues__control11))
            field.HeaderText = "Present"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Style)
            ' Receives the CommandField's ControlStyle, so its buttons carry the "button" class.
            __ctrl.CssClass = "button"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As CommandField
            Dim field As New CommandField()
            field.ButtonType = ButtonType.Button
            ' Uses the Select command with the caption "Save": clicking it raises
            ' SelectedIndexChanging, handled by grdAttendance_SelectedIndexChanging, rather than
            ' an update command.
            field.SelectText = "Save"
            field.ControlStyle.CssClass = "button"
            field.ShowSelectButton = True
            __BuildControl__control14(field.ControlStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As DataControlFieldCollection)
            ' Columns are added in display order: No, Student ID, Student Name, Present, then the
            ' Save button.
            Dim numberField As TemplateField = __BuildControl__control5()
            __ctrl.Add(numberField)
            Dim idField As BoundField = __BuildControl__control8()
            __ctrl.Add(idField)
            Dim nameField As BoundField = __BuildControl__control9()
            __ctrl.Add(nameField)
            Dim presentField As TemplateField = __BuildControl__control10()
            __ctrl.Add(presentField)
            Dim saveField As CommandField = __BuildControl__control13()
            __ctrl.Add(saveField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdAttendance() As GridView
            Dim ctrl As New GridView()
            grdAttendance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdAttendance"
            ctrl.AllowPaging = True
            ctrl.AutoGenerateColumns = False
            ' keyNames(1) holds two entries, at indices 0 and 1.
            Dim keyNames(1) As String
            keyNames(0) = "AttendanceID"
            keyNames(1) = "StudentID"
            ' The grid keeps both key values per row in view state, so handlers can read DataKeys
            ' for a row on postback without rebinding; every bound row must carry AttendanceID and
            ' StudentID.
            ctrl.DataKeyNames = keyNames
            ' With 25 rows per page, 60 students give three pages of 25, 25 and 10 rows.
            ctrl.PageSize = 25
            __BuildControl__control4(ctrl.Columns)
            ' A paging grid whose data source is assigned in code, not through DataSourceID,
            ' throws when PageIndexChanging has no handler.
            AddHandler ctrl.PageIndexChanging, AddressOf Me.grdAttendance_PageIndexChanging
            AddHandler ctrl.SelectedIndexChanging, AddressOf Me.grdAttendance_SelectedIndexChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmitAll() As Button
            Dim ctrl As New Button()
            btnSubmitAll = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmitAll"
            ctrl.Text = "[ Save All ]"
            ctrl.CssClass = "button"
            ctrl.Visible = False
            AddHandler ctrl.Click, AddressOf Me.btnSubmitAll_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlAttendance() As Panel
            Dim ctrl As New Panel()
            pnlAttendance = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlAttendance"
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' Five-column layout: Mark All spans 2 cells, Unmark All spans 3, and the grid and
            ' Save All rows span all 5.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table><tr>" & vbCrLf & "<td align=""center"" colspan=""2"">" & vbCrLf & "    "))
            Dim markAllButton As Button = __BuildControlbtnMarkAll()
            parser.AddParsedSubObject(markAllButton)
            parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & " <td  align=""center"" colspan=""3"">"))
            Dim unmarkAllButton As Button = __BuildControlbtnUnmarkAll()
            parser.AddParsedSubObject(unmarkAllButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim attendanceGrid As GridView = __BuildControlgrdAttendance()
            parser.AddParsedSubObject(attendanceGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim submitAllButton As Button = __BuildControlbtnSubmitAll()
            parser.AddParsedSubObject(submitAllButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the mainContent placeholder with the two hidden fields, then both panels inside
        ''' one div; it runs when the master page instantiates the template registered in
        ''' __BuildControlTree.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim studentIdField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classIdField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            Dim classDetailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(classDetailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim attendancePanel As Panel = __BuildControlpnlAttendance()
            parser.AddParsedSubObject(attendancePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_attendance_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' MasterPageFile may only be set before or during PreInit; assigning it here, inside
            ' FrameworkInitialize, meets that rule.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Runs before the content template is registered and before any page control exists.
            Me.InitializeCulture()
            ' The name must match a ContentPlaceHolder ID in iRecord.master; the template is only
            ' a builder, so __BuildControlContent1 runs later, when the master page instantiates
            ' it.
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            ' With a master page, only whitespace literals may sit directly on the page beside
            ' content templates; this one holds only line breaks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            ' The tree must exist before the rest of the page lifecycle so view state loading and
            ' postback handling find the controls and their wired handlers.
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation: later reads of form values, query string or cookies
            ' throw HttpRequestValidationException when they hold markup-like input.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value for this page type; the page emits it as its view-state generator
        ''' and checks posted view state against it, so changing it rejects view state from pages
        ''' already rendered.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 672672590
        End Function

        ''' <summary>
        ''' Only forwards to the base page, which runs FrameworkInitialize and the full page
        ''' lifecycle for the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for a student assessment page that the master page shows in its
' "mainContent" region. The upper panel collects class, subject, exam type and assessment date,
' each checked in the "Validator" group, and hands control to inherited handlers through the class
' list's auto-postback and the Continue button. The lower panel is a paged grid with one editable
' mark per student, checked in the "CheckMarks" group, plus Save All and Confirm buttons that
' start hidden. Each builder stores its control in the matching inherited field, so the inherited
' handlers reach the controls through those fields. The constructor prepares shared file
' dependencies once, and FrameworkInitialize then builds the tree for each page instance.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_assessment_aspx
        Inherits myTeacher_Classes_Assessment
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance in the application domain; once set, later constructions skip
        ''' the dependency setup.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize; the constructor sets it to
        ''' Nothing, so the page uses no shared string resource.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list built once in the constructor and attached to each
        ''' page instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The base constructor runs first, so AppRelativeVirtualPath and the shared fields are
            ' set on a fully constructed page.
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myTeacher/Classes/Assessment.aspx"
            ' The first instance fills the shared fields and every later instance reuses them.
            If Not myteacher_classes_assessment_aspx.__initialized Then
                myteacher_classes_assessment_aspx.__stringResource = Nothing
                ' VB arrays are sized by upper bound, so "(3)" makes four slots, indexed 0 to 3,
                ' one for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/Assessment.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/Assessment.aspx.cs"
                ' The wrapped list is kept in a shared field so each request can attach it in
                ' FrameworkInitialize without rebuilding it.
                myteacher_classes_assessment_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                myteacher_classes_assessment_aspx.__initialized = True
            End If
            ' ScriptTimeout is measured in seconds. It is set on every construction, outside the
            ' one-time block, so each request gets this limit.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim ctrl As New HiddenField()
            ' The base-class field is assigned before the control's other properties are set, so
            ' it refers to this exact instance.
            Me.hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctrl As New HiddenField()
            ' The hidden field renders as a hidden input, so a value the handlers put here comes
            ' back on the next postback.
            Me.hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            Me.lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' View state is off, so error text set in one request is gone on the next postback
            ' unless a handler sets it again.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            Me.pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' The error block stays hidden until a handler makes the panel visible, so the markup
            ' below renders only when there is an error.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' The opening markup, the label and the closing markup are added in this order so the
            ' label renders inside the list element.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Me.Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ' Text is set here, so the label shows this caption without any data binding.
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' An empty value matches the required validator's default initial value, so leaving
            ' "-" selected fails the class, subject or exam type check.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            Me.dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' With this on, bound rows are appended after the "-" placeholder instead of replacing
            ' it, so the placeholder stays first.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            ' Choosing a class posts the page back at once and raises SelectedIndexChanged, which
            ' the inherited handler receives.
            ctrl.AutoPostBack = True
            ' The placeholder is added at build time, before any binding, so it ends up ahead of
            ' the bound classes.
            Me.__BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' Refers to the drop-down by ID, so renaming "dopClass" means changing this string
            ' too.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' All four required validators and the Continue button share this group, so Continue
            ' checks only the selection fields and no marks.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The asterisk is the validator's visible content. The "Required" message serves
            ' summaries.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Me.Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Subject:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopSubject() As DropDownList
            Dim ctrl As New DropDownList()
            Me.dopSubject = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSubject"
            ' Unlike the class list there is no auto-postback here, so a subject choice travels
            ' only with the next postback.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "SubjectName"
            ctrl.DataValueField = "SubjectID"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Me.__BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' Each required validator points at its own list by ID, and each list's empty-valued
            ' "-" entry makes the check fail.
            ctrl.ControlToValidate = "dopSubject"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim ctrl As New Label()
            Me.Label3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label3"
            ctrl.Text = "Exam Type:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control7()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopExamType() As DropDownList
            Dim ctrl As New DropDownList()
            Me.dopExamType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopExamType"
            ' As with the other lists, exam types from binding follow the "-" entry.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ExamType"
            ctrl.DataValueField = "ExamTypeID"
            ctrl.Width = New Unit(135.0R, UnitType.Pixel)
            Me.__BuildControl__control6(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "dopExamType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpCurrentAcademicYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentAcademicYear"
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "AcademicYear"
            ' Disabled, so the user cannot change it, and browsers do not submit a disabled
            ' select's value with the form.
            ctrl.Enabled = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim ctrl As New DropDownList()
            Me.drpCurrentTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentTerm"
            ctrl.DataTextField = "TermName"
            ctrl.DataValueField = "TermID"
            ' The term is shown read-only in the same way as the academic year, with names for
            ' text and term IDs for values.
            ctrl.Enabled = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim ctrl As New Label()
            Me.lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ' Although the field is named for a begin date, the caption it shows is "Assessment
            ' Date:".
            ctrl.Text = "Assessment Date:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbdpDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            Me.bdpDate = ctrl
            ' The cast to Control lets the standard skin and ID members apply to the date picker.
            CType(ctrl, Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, Control).ID = "bdpDate"
            ' The format gives an abbreviated day name, the day number without padding, the full
            ' month name and a four-digit year in parentheses.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' A date is required in the same "Validator" group as the three lists, so Continue
            ' cannot post back without one.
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
            Me.btnContinue = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnContinue"
            ctrl.Text = "Continue"
            ctrl.CssClass = "button"
            ' Clicking runs the "Validator" group on the client and server, then raises Click for
            ' the inherited btnContinue_Click handler.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnContinue_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim ctrl As New Panel()
            Me.pnlClassDetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlClassDetails"
            ' The selection panel renders by default. Hiding it is left to handlers.
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' Builds a table row by row. Each label, list and validator goes in between literal
            ' markup in order, so the order of calls sets where each control renders.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table>                " & vbCrLf & "  <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = Me.__BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = Me.__BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = Me.__BuildControlLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = Me.__BuildControldopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim examTypeLabel As Label = Me.__BuildControlLabel3()
            parser.AddParsedSubObject(examTypeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim examTypeList As DropDownList = Me.__BuildControldopExamType()
            parser.AddParsedSubObject(examTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim examTypeValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(examTypeValidator)
            ' Markup after the exam type row adds fixed captions for the read-only year and term
            ' lists.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim academicYearList As DropDownList = Me.__BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(academicYearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim termList As DropDownList = Me.__BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & " <tr>" & vbCrLf & "                    <td>"))
            Dim dateLabel As Label = Me.__BuildControllblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim datePicker As BasicFrame.WebControls.BasicDatePicker = Me.__BuildControlbdpDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(dateValidator)
            ' The last row spans both columns and holds Continue and the Cancel button that
            ' follows.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim continueButton As Button = Me.__BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Cancel is plain HTML that navigates to Default.aspx in the browser, so it neither
            ' posts back nor validates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            ' Two static strings and one bound slot render as static 0, bound 0, static 1, which
            ' puts the row number between the two whitespace strings.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                   ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            ' The row number is filled in when each grid row is data-bound, through the handler
            ' below.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control11
            Return ctrl
        End Function

        ''' <summary>
        ''' Reads the row from the binding container, which is the grid row holding this literal.
        ''' </summary>
        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts through the whole data source, so with 25 rows per page the
            ' first row of page two shows 26, not 1.
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control11()
            ' Called once per row by the item template, so each row's cell gets its own numbering
            ' literal.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            ' No extract method is given, so this column adds nothing to values read back from a
            ' row.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            ' Read-only columns show each row's student ID and name straight from the bound data.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentName"
            field.HeaderText = "Student Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every row gets a box with the ID "txtMarks". The name is unique only within a row,
            ' which lets FindControl and the row validator locate it.
            ctrl.ID = "txtMarks"
            ctrl.Width = New Unit(50.0R, UnitType.Pixel)
            ' The mark is loaded during each row's data binding, not when the box is built.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control16
            Return ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As TextBox = CType(sender, TextBox)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' The mark is read only while a data item is current, so the box keeps its text if it
            ' is bound with no item.
            If Me.Page.GetDataItem() IsNot Nothing Then
                ' Eval reads "Mark" from the row's data item, and a null value converts to an
                ' empty string, so the box shows blank.
                target.Text = System.Convert.ToString(MyBase.Eval("Mark"), CultureInfo.CurrentCulture)
            End If
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As RangeValidator
            Dim ctrl As New RangeValidator()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "Invalid mark"
            ' The target is found by ID inside the same row, so each validator checks only its own
            ' row's box.
            ctrl.ControlToValidate = "txtMarks"
            ctrl.ValidationGroup = "CheckMarks"
            ' Compared as doubles, so "12.5" passes, and "abc", "-1" and "1000.5" fail. An empty
            ' box is not range-checked and passes.
            ctrl.Type = ValidationDataType.Double
            ctrl.MinimumValue = "0"
            ' Bounds are strings that the validator parses with the Double type chosen above.
            ctrl.MaximumValue = "1000"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            ' Adding the box before its validator puts the asterisk right after the box in each
            ' row.
            Dim marksBox As TextBox = Me.__BuildControl__control16()
            parser.AddParsedSubObject(marksBox)
            Dim marksValidator As RangeValidator = Me.__BuildControl__control17()
            parser.AddParsedSubObject(marksValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Function __ExtractValues__control15(ByVal __container As Control) As IOrderedDictionary
            Dim marksBox As TextBox = CType(__container.FindControl("txtMarks"), TextBox)
            Dim values As New OrderedDictionary()
            ' If the row has no "txtMarks" box, the empty dictionary comes back without a "Mark"
            ' entry.
            If marksBox IsNot Nothing Then
                values("Mark") = marksBox.Text
            End If
            Return values
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            ' Pairing the build method with the extract method makes the Marks column two-way:
            ' rows are built from data and their edits can be read back.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control15))
            field.HeaderText = "Marks"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As Style)
            ' Styles each command button with the shared "button" class, the same class the other
            ' page buttons use.
            __ctrl.CssClass = "button"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As CommandField
            Dim field As New CommandField()
            field.ButtonType = ButtonType.Button
            ' The Select command is shown with the caption "Save", so a row's save click raises
            ' SelectedIndexChanging on the grid.
            field.SelectText = "Save"
            field.ControlStyle.CssClass = "button"
            field.ShowSelectButton = True
            ' Every row validator shares this group, so one row's Save is blocked while any
            ' visible row has an invalid mark.
            field.ValidationGroup = "CheckMarks"
            field.CausesValidation = True
            Me.__BuildControl__control19(field.ControlStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As DataControlFieldCollection)
            Dim numberField As TemplateField = Me.__BuildControl__control9()
            __ctrl.Add(numberField)
            Dim studentIdField As BoundField = Me.__BuildControl__control12()
            __ctrl.Add(studentIdField)
            Dim studentNameField As BoundField = Me.__BuildControl__control13()
            __ctrl.Add(studentNameField)
            Dim marksField As TemplateField = Me.__BuildControl__control14()
            __ctrl.Add(marksField)
            Dim saveField As CommandField = Me.__BuildControl__control18()
            __ctrl.Add(saveField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdAssessment() As GridView
            Dim ctrl As New GridView()
            Me.grdAssessment = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdAssessment"
            ctrl.AllowPaging = True
            ' Only the five columns declared here are shown, not one column per data field.
            ctrl.AutoGenerateColumns = False
            ' A two-slot array, indexes 0 and 1, so each row keeps both the assessment ID and the
            ' student ID in the grid's DataKeys.
            Dim keyNames(1) As String
            keyNames(0) = "AssessmentID"
            keyNames(1) = "StudentID"
            ctrl.DataKeyNames = keyNames
            ' Twenty-five students per page, so 60 students take three pages of 25, 25 and 10.
            ctrl.PageSize = 25
            Me.__BuildControl__control8(ctrl.Columns)
            ' Paging raises PageIndexChanging, and the inherited handler has to set the new page
            ' index and rebind for the page to change.
            AddHandler ctrl.PageIndexChanging, AddressOf Me.grdAssessment_PageIndexChanging
            ' The per-row "Save" command arrives through this event, handled by the inherited
            ' grdAssessment_SelectedIndexChanging.
            AddHandler ctrl.SelectedIndexChanging, AddressOf Me.grdAssessment_SelectedIndexChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmitAll() As Button
            Dim ctrl As New Button()
            Me.btnSubmitAll = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmitAll"
            ctrl.Text = "[ Save All ]"
            ' Save All checks every row's mark validator in "CheckMarks" before btnSubmitAll_Click
            ' runs.
            ctrl.ValidationGroup = "CheckMarks"
            ctrl.CssClass = "button"
            ' Hidden when built, so it appears only after a handler shows it.
            ctrl.Visible = False
            AddHandler ctrl.Click, AddressOf Me.btnSubmitAll_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnConfirm() As Button
            Dim ctrl As New Button()
            Me.btnConfirm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnConfirm"
            ctrl.Text = "[ Confirmed Marks]"
            ctrl.CssClass = "button"
            ' If the user dismisses the browser prompt, the script returns false and cancels the
            ' postback, so btnConfirm_Click runs only after the user agrees.
            ctrl.OnClientClick = "return confirm('Sure you have confirmed all marks(All Score Types)? Confirmed marks cannot be modified!')"
            ' Starts hidden, like Save All.
            ctrl.Visible = False
            AddHandler ctrl.Click, AddressOf Me.btnConfirm_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlAssessment() As Panel
            Dim ctrl As New Panel()
            Me.pnlAssessment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlAssessment"
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' The grid and the two buttons each sit in a centered single-cell table row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim grid As GridView = Me.__BuildControlgrdAssessment()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim submitAllButton As Button = Me.__BuildControlbtnSubmitAll()
            parser.AddParsedSubObject(submitAllButton)
            ' The run of non-breaking spaces keeps a fixed gap between Save All and Confirm.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; "))
            Dim confirmButton As Button = Me.__BuildControlbtnConfirm()
            parser.AddParsedSubObject(confirmButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Loads a script file relative to the page folder, then shows the page heading.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Student Assessment" & vbCrLf & "</div>" & vbCrLf))
            ' The hidden fields come first, ahead of the panels, in the content region.
            Dim studentIdField As HiddenField = Me.__BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classIdField As HiddenField = Me.__BuildControlhdnClassID()
            parser.AddParsedSubObject(classIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            ' The error panel is added before the two working panels, so a visible error shows
            ' above them.
            Dim errorPanel As Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classDetailsPanel As Panel = Me.__BuildControlpnlClassDetails()
            parser.AddParsedSubObject(classDetailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim assessmentPanel As Panel = Me.__BuildControlpnlAssessment()
            parser.AddParsedSubObject(assessmentPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_classes_assessment_aspx)
            ' Assigned before the content template is registered, so the page renders inside this
            ' master.
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            ' Keeps the browser's scroll position after postbacks such as a class change or a row
            ' save.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            ' Culture is set up before any content is built or bound, so later conversions that
            ' use CurrentCulture follow it.
            Me.InitializeCulture()
            ' The content builder runs later, when the master instantiates its "mainContent"
            ' placeholder, so that placeholder ID has to exist in the master.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            ' Whitespace outside the content region is still added as a literal child of the page.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Takes the shared resource field, which the constructor has already left as Nothing.
            Me.SetStringResourcePointer(myteacher_classes_assessment_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Attaches the file list prepared in the constructor, so a change to any of those four
            ' files invalidates the page.
            Me.AddWrappedFileDependencies(myteacher_classes_assessment_aspx.__fileDependencies)
            ' Turns on request validation, so potentially dangerous form, query or cookie input
            ' raises an error when that collection is read.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1294192434
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

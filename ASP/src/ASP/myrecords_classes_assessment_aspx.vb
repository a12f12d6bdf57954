' Builds the control tree of the manual assessment page, which sits inside the iRecord master page
' and takes its event handlers and page logic from myRecords_Classes_Assessment.
' FrameworkInitialize calls BuildControlTree, which registers BuildContent1 as the mainContent
' template. BuildContent1 then calls the Build methods in markup order; each creates one control,
' stores it in the matching base-class field and passes it to its parent through IParserAccessor.
' The upper panel collects class, subject, exam type, year, term and date under the Validator
' group, while the lower panel holds a paged student grid with a marks box per row, checked under
' the CheckMarks group. Shared fields hold the string resource and file dependencies, filled by
' the first instance and reused by later ones.
Imports System.Collections.Specialized
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Serves requests as an IHttpHandler. Fields such as hdnStudentID, dopClass and grdAssessment
    ''' are declared on the base class, so the inherited handlers work on the same instances this
    ''' tree contains.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_classes_assessment_aspx
        Inherits Global.myRecords_Classes_Assessment
        Implements IHttpHandler

        ''' <summary>
        ''' Shared, so it lives once per application domain; the first constructor run sets it and
        ''' later instances skip loading the resource and dependency list.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Read once through ReadStringResource and attached to every instance in
        ''' FrameworkInitialize before the control tree is built.
        ''' </summary>
        Private Shared stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths, registered on every instance in
        ''' FrameworkInitialize so that the page is tied to those files.
        ''' </summary>
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set first so that relative URLs and the master page path resolve against the page's
            ' own folder.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/Assessment.aspx"
            If Not initialized Then
                stringResource = MyBase.ReadStringResource()
                ' Dim dependencies(3) gives an upper bound of 3, so the array has the four slots
                ' filled below: the page, the master page and their two code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Classes/Assessment.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Classes/Assessment.aspx.cs"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is in seconds and applies to the current request; it is set on every
            ' construction, not only on the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildHdnStudentID() As HiddenField
            Dim hiddenField As New HiddenField()
            ' The base-class field is assigned before the control is returned, so the page logic
            ' reads and writes the same hidden field that is rendered.
            hdnStudentID = hiddenField
            hiddenField.TemplateControl = Me
            hiddenField.ID = "hdnStudentID"
            Return hiddenField
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildHdnClassID() As HiddenField
            Dim hiddenField As New HiddenField()
            hdnClassID = hiddenField
            hiddenField.TemplateControl = Me
            hiddenField.ID = "hdnClassID"
            Return hiddenField
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLblError() As Label
            Dim errorLabel As New Label()
            lblError = errorLabel
            errorLabel.ApplyStyleSheetSkin(Me)
            errorLabel.ID = "lblError"
            ' With view state off, text set in one request is not carried into the next, so an
            ' error message appears only on the response that set it.
            errorLabel.EnableViewState = False
            Return errorLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPnlError() As Panel
            Dim panel As New Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            ' Hidden by default; the whole error box, including its dl markup, renders only when
            ' the page logic sets Visible to True.
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = BuildLblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel2() As Label
            Dim classLabel As New Label()
            Label2 = classLabel
            classLabel.ApplyStyleSheetSkin(Me)
            classLabel.ID = "Label2"
            classLabel.Text = "Class:"
            Return classLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildClassBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' The empty Value makes RequiredFieldValidator2 fail while this placeholder is
            ' selected, because the validator compares the trimmed value with an InitialValue that
            ' is empty by default.
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildClassItems(items As ListItemCollection)
            Dim item As ListItem = BuildClassBlankItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDopClass() As DropDownList
            Dim list As New DropDownList()
            dopClass = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopClass"
            ' AppendDataBoundItems keeps the '-' placeholder at the top when rows with ClassName
            ' and ClassID are bound; without it, binding would replace the placeholder and the
            ' required check could no longer see an empty choice.
            list.AppendDataBoundItems = True
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            list.Width = New Unit(150.0, UnitType.Pixel)
            ' Posts back as soon as the selection changes, so dopClass_SelectedIndexChanged runs
            ' on the server right away instead of waiting for a button click.
            list.AutoPostBack = True
            BuildClassItems(list.Items)
            AddHandler list.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' ControlToValidate holds a control ID that is resolved in the same naming container,
            ' so renaming dopClass means changing this string too.
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Required"
            ' btnContinue validates the Validator group; the grid's CheckMarks checks do not run
            ' for that button, and these checks do not run for the grid buttons.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The literal child becomes the validator's visible text, so a failed check shows '*'
            ' beside the list instead of the ErrorMessage.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel1() As Label
            Dim subjectLabel As New Label()
            Label1 = subjectLabel
            subjectLabel.ApplyStyleSheetSkin(Me)
            subjectLabel.ID = "Label1"
            subjectLabel.Text = "Subject:"
            Return subjectLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildSubjectBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSubjectItems(items As ListItemCollection)
            Dim item As ListItem = BuildSubjectBlankItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDopSubject() As DropDownList
            Dim list As New DropDownList()
            dopSubject = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopSubject"
            ' There is no AutoPostBack and no handler, so the subject choice reaches the server
            ' only with the next postback caused by another control.
            list.AppendDataBoundItems = True
            list.DataTextField = "SubjectName"
            list.DataValueField = "SubjectID"
            list.Width = New Unit(200.0, UnitType.Pixel)
            BuildSubjectItems(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator4() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator4 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator4"
            validator.ControlToValidate = "dopSubject"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel3() As Label
            Dim examTypeLabel As New Label()
            Label3 = examTypeLabel
            examTypeLabel.ApplyStyleSheetSkin(Me)
            examTypeLabel.ID = "Label3"
            examTypeLabel.Text = "Exam Type:"
            Return examTypeLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildExamTypeBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildExamTypeItems(items As ListItemCollection)
            Dim item As ListItem = BuildExamTypeBlankItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDopExamType() As DropDownList
            Dim list As New DropDownList()
            dopExamType = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopExamType"
            list.AppendDataBoundItems = True
            list.DataTextField = "ExamType"
            list.DataValueField = "ExamTypeID"
            list.Width = New Unit(135.0, UnitType.Pixel)
            BuildExamTypeItems(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator3 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            validator.ControlToValidate = "dopExamType"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDrpCurrentAcademicYear() As DropDownList
            Dim list As New DropDownList()
            drpCurrentAcademicYear = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentAcademicYear"
            ' Unlike the class, subject and exam type lists, this list has no placeholder and no
            ' AppendDataBoundItems, so binding replaces its whole item list and the first year is
            ' selected once any rows are bound.
            list.DataTextField = "AcademicYear"
            list.DataValueField = "YearID"
            ' Posting back on change lets drpCurrentAcademicYear_SelectedIndexChanged run;
            ' drpCurrentTerm has no change handler of its own.
            list.AutoPostBack = True
            AddHandler list.SelectedIndexChanged, AddressOf drpCurrentAcademicYear_SelectedIndexChanged
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDrpCurrentTerm() As DropDownList
            Dim list As New DropDownList()
            drpCurrentTerm = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentTerm"
            list.DataTextField = "TermName"
            list.DataValueField = "TermID"
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLblBeginDate() As Label
            Dim dateLabel As New Label()
            lblBeginDate = dateLabel
            dateLabel.ApplyStyleSheetSkin(Me)
            dateLabel.ID = "lblBeginDate"
            dateLabel.Text = "Assessment Date:"
            Return dateLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBdpDate() As BasicFrame.WebControls.BasicDatePicker
            Dim picker As New BasicFrame.WebControls.BasicDatePicker()
            bdpDate = picker
            picker.ApplyStyleSheetSkin(Me)
            picker.ID = "bdpDate"
            ' The custom .NET format shows the abbreviated weekday, the day without a leading
            ' zero, the full month name and the four-digit year in parentheses.
            picker.DateFormat = "ddd, d. MMMM (yyyy)"
            picker.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.DropDownLists
            Return picker
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            ' Required check on the date picker, in the same Validator group as the three lists
            ' above.
            validator.ControlToValidate = "bdpDate"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnContinue() As Button
            Dim button As New Button()
            btnContinue = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.Text = "Continue"
            button.CssClass = "button"
            ' Validation of the Validator group runs on the server before btnContinue_Click is
            ' raised, so the handler can read the result from Page.IsValid.
            button.ValidationGroup = "Validator"
            AddHandler button.Click, AddressOf btnContinue_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPnlClassDetails() As Panel
            Dim panel As New Panel()
            pnlClassDetails = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlClassDetails"
            panel.Visible = True
            Dim parser As IParserAccessor = panel
            ' Each label, list and validator is appended between literal HTML fragments, so the
            ' order of these calls is the order of the cells in the rendered table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table>                " & vbCrLf & "  <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = BuildLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = BuildDopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = BuildRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = BuildLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = BuildDopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = BuildRequiredFieldValidator4()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim examTypeLabel As Label = BuildLabel3()
            parser.AddParsedSubObject(examTypeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim examTypeList As DropDownList = BuildDopExamType()
            parser.AddParsedSubObject(examTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim examTypeValidator As RequiredFieldValidator = BuildRequiredFieldValidator3()
            parser.AddParsedSubObject(examTypeValidator)
            ' The year and term rows use literal caption cells instead of Label controls, so their
            ' captions cannot be changed from code.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim yearList As DropDownList = BuildDrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim termList As DropDownList = BuildDrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & " <tr>" & vbCrLf & "                    <td>"))
            Dim dateLabel As Label = BuildLblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim picker As BasicFrame.WebControls.BasicDatePicker = BuildBdpDate()
            parser.AddParsedSubObject(picker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dateValidator As RequiredFieldValidator = BuildRequiredFieldValidator1()
            parser.AddParsedSubObject(dateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim continueButton As Button = BuildBtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Cancel is a plain HTML input that navigates in the browser to AssessmentMain.aspx
            ' without a postback, so no validation or server handler runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='AssessmentMain.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
            ' Two static strings and one data-bound string, rendered as static 0, bound 0, static
            ' 1, which places the row number between the two runs of whitespace.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf DataBindRowNumber
            Return literal
        End Function

        ''' <summary>
        ''' Shows a one-based row number from DataItemIndex, the row's index in the bound data. With
        ''' the grid paging over the full list at 25 rows per page, the first row of page 2 has
        ''' index 25 and shows 26. The cast requires the literal to sit inside a container that
        ''' implements IDataItemContainer.
        ''' </summary>
        Public Sub DataBindRowNumber(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildRowNumberTemplate(container As Control)
            Dim literal As DataBoundLiteralControl = BuildRowNumberLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method makes this column display only; it contributes
            ' no values when row values are extracted.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRowNumberTemplate), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStudentIDField() As BoundField
            Dim field As New BoundField()
            ' StudentID is also one of the DataKeyNames, so handlers can read it from DataKeys
            ' without parsing this cell's text.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStudentNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentName"
            field.HeaderText = "Student Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtMarks() As TextBox
            Dim textBox As New TextBox()
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtMarks"
            textBox.Width = New Unit(50.0, UnitType.Pixel)
            AddHandler textBox.DataBinding, AddressOf DataBindTxtMarks
            Return textBox
        End Function

        ''' <summary>
        ''' Fills the row's marks box from the Mark value while the grid binds, converting with the
        ''' current culture. When there is no current data item, the box keeps the text it already
        ''' had.
        ''' </summary>
        Public Sub DataBindTxtMarks(sender As Object, e As EventArgs)
            Dim textBox As TextBox = CType(sender, TextBox)
            Dim container As IDataItemContainer = CType(textBox.BindingContainer, IDataItemContainer)
            If Me.Page.GetDataItem() IsNot Nothing Then
                textBox.Text = Convert.ToString(MyBase.Eval("Mark"), Globalization.CultureInfo.CurrentCulture)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildRangeValidator1() As RangeValidator
            Dim validator As New RangeValidator()
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RangeValidator1"
            validator.ErrorMessage = "Invalid mark"
            validator.ControlToValidate = "txtMarks"
            ' Shares the CheckMarks group with the per-row Save buttons and btnSubmitAll. Page
            ' validation covers every row's validator in the group, so a bad mark in any visible
            ' row blocks all of those postbacks.
            validator.ValidationGroup = "CheckMarks"
            ' Accepts numbers from 0 to 1000 inclusive: '75.5' and '1000' pass, while '1001', '-1'
            ' and non-numeric text fail. An empty box passes, because RangeValidator does not
            ' check empty input.
            validator.Type = ValidationDataType.Double
            validator.MinimumValue = "0"
            validator.MaximumValue = "1000"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMarksTemplate(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim textBox As TextBox = BuildTxtMarks()
            parser.AddParsedSubObject(textBox)
            Dim validator As RangeValidator = BuildRangeValidator1()
            parser.AddParsedSubObject(validator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Reads the row's marks box back under the key 'Mark', the same name DataBindTxtMarks
        ''' evaluates, so extraction returns the raw text the user typed. If the box is not found,
        ''' the dictionary comes back empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Function ExtractMarksValues(container As Control) As IOrderedDictionary
            Dim textBox As TextBox = CType(container.FindControl("txtMarks"), TextBox)
            Dim values As New OrderedDictionary()
            If textBox IsNot Nothing Then
                values("Mark") = textBox.Text
            End If
            Return values
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildMarksField() As TemplateField
            Dim field As New TemplateField()
            ' Pairing the build method with ExtractMarksValues makes the Marks column two-way
            ' bindable, unlike the row-number column.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMarksTemplate), New ExtractTemplateValuesMethod(AddressOf ExtractMarksValues))
            field.HeaderText = "Marks"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSaveButtonStyle(style As Style)
            style.CssClass = "button"
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildSaveField() As CommandField
            Dim field As New CommandField()
            field.ButtonType = ButtonType.Button
            field.SelectText = "Save"
            field.ControlStyle.CssClass = "button"
            ' Save is the grid's Select command under another label: clicking it raises
            ' SelectedIndexChanging for that row, handled by grdAssessment_SelectedIndexChanging,
            ' after the CheckMarks group has been validated.
            field.ShowSelectButton = True
            field.ValidationGroup = "CheckMarks"
            field.CausesValidation = True
            BuildSaveButtonStyle(field.ControlStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildGridColumns(columns As DataControlFieldCollection)
            Dim rowNumberField As TemplateField = BuildRowNumberField()
            columns.Add(rowNumberField)
            Dim studentIDField As BoundField = BuildStudentIDField()
            columns.Add(studentIDField)
            Dim studentNameField As BoundField = BuildStudentNameField()
            columns.Add(studentNameField)
            Dim marksField As TemplateField = BuildMarksField()
            columns.Add(marksField)
            Dim saveField As CommandField = BuildSaveField()
            columns.Add(saveField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildGrdAssessment() As GridView
            Dim grid As New GridView()
            grdAssessment = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdAssessment"
            grid.AllowPaging = True
            ' Only the five columns added below are shown; other fields in the bound rows do not
            ' get columns.
            grid.AutoGenerateColumns = False
            Dim keyNames(1) As String
            keyNames(0) = "AssessmentID"
            keyNames(1) = "StudentID"
            ' Both keys are kept for every row in DataKeys, so handlers can find a row's
            ' assessment and student by its index. Bound rows must contain both fields for binding
            ' to succeed.
            grid.DataKeyNames = keyNames
            ' At 25 rows per page, a class of 60 students spans pages of 25, 25 and 10 rows.
            grid.PageSize = 25
            BuildGridColumns(grid.Columns)
            ' Without a data source control, a click on a pager link changes the page only if this
            ' handler sets PageIndex and binds the grid again.
            AddHandler grid.PageIndexChanging, AddressOf grdAssessment_PageIndexChanging
            AddHandler grid.SelectedIndexChanging, AddressOf grdAssessment_SelectedIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnSubmitAll() As Button
            Dim button As New Button()
            btnSubmitAll = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSubmitAll"
            button.Text = "[ Save All ]"
            button.ValidationGroup = "CheckMarks"
            button.CssClass = "button"
            ' Hidden until the page logic shows it. A click validates every row's mark in the
            ' CheckMarks group before btnSubmitAll_Click runs.
            button.Visible = False
            AddHandler button.Click, AddressOf btnSubmitAll_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnConfirm() As Button
            Dim button As New Button()
            btnConfirm = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnConfirm"
            button.Text = "[ Confirm Marks]"
            button.CssClass = "button"
            ' The browser's confirm dialog returns false on Cancel, which stops the postback, so
            ' btnConfirm_Click runs only after the user agrees. No ValidationGroup is set, so the
            ' CheckMarks range checks do not run for this button.
            button.OnClientClick = "return confirm('Sure you have confirmed all marks(All Score Types)? Confirmed marks cannot be modified!')"
            button.Visible = False
            AddHandler button.Click, AddressOf btnConfirm_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPnlAssessment() As Panel
            Dim panel As New Panel()
            pnlAssessment = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlAssessment"
            panel.Visible = True
            Dim parser As IParserAccessor = panel
            ' The grid takes one table row and the two action buttons take the next, separated by
            ' a run of non-breaking spaces.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim grid As GridView = BuildGrdAssessment()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    "))
            Dim submitAllButton As Button = BuildBtnSubmitAll()
            parser.AddParsedSubObject(submitAllButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; "))
            Dim confirmButton As Button = BuildBtnConfirm()
            parser.AddParsedSubObject(confirmButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildContent1(container As Control)
            Dim parser As IParserAccessor = container
            ' The script path is relative to the page's folder, two levels below the application
            ' root, so it resolves to Scripts/Scripts.js at the root.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Manual Assessment" & vbCrLf & "</div>" & vbCrLf))
            Dim studentField As HiddenField = BuildHdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classField As HiddenField = BuildHdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            Dim errorPanel As Panel = BuildPnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classDetailsPanel As Panel = BuildPnlClassDetails()
            parser.AddParsedSubObject(classDetailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim assessmentPanel As Panel = BuildPnlAssessment()
            parser.AddParsedSubObject(assessmentPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(page As myrecords_classes_assessment_aspx)
            ' The master page must be set before it is applied, and the name 'mainContent' below
            ' has to match a ContentPlaceHolder ID in iRecord.master for the content to be placed.
            page.MasterPageFile = "~/myRecords/iRecord.master"
            ' Keeps the scroll position across the many postbacks caused by the auto-posting lists
            ' and the per-row Save buttons.
            page.MaintainScrollPositionOnPostBack = True
            page.Title = "Untitled Page"
            ' Culture is initialised before any control is built, so later culture-dependent
            ' conversions, such as those of the row numbers and marks, use it.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildContent1)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1294192434
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for a general exam settings page at runtime. It creates a heading for
' the head content area and, for the main content area, a form and a grid of exams. The form has
' academic year and term drop-downs, exam name and total marks boxes with validators, a Yes/No
' report choice and a Save button. Each builder method creates one control, stores it in the
' matching field of the inherited page class, sets its properties and hooks its events to
' inherited handlers. FrameworkInitialize drives the build through __BuildControlTree, which
' registers the two content templates with the master page so their builders run when the master
' page instantiates them. Shared fields hold the file dependency list, filled by the first
' constructor call in the application domain.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Page class served for GenExam.aspx. It inherits the code-behind type, whose control fields
    ''' it fills during the build, and implements IRequiresSessionState so requests to it get
    ''' read/write session state.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_setups_genexam_aspx
        Inherits Global.myRecords_Setups_GenExam
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set once the first constructor has filled __fileDependencies, so later instances reuse
        ''' the cached list instead of rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing; it is only handed to SetStringResourcePointer in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths, added to every instance's file dependencies
        ''' in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Setups/GenExam.aspx"
            ' Only the first instance in the application domain builds the dependency array; the
            ' shared fields keep it for all later instances.
            If Not __initialized Then
                __stringResource = Nothing
                ' The bound 3 is the upper index, so the array has four slots, 0 through 3, one
                ' per path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Setups/GenExam.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Setups/GenExam.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every instance, outside the one-time block above.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Adding through IParserAccessor appends the child the same way parsed markup would be
            ' added.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf & "        General Exam Settings" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim field As New HiddenField()
            ' Assigning the inherited field before returning lets the base page's handlers reach
            ' this control later; every builder below follows the same pattern.
            hdnID = field
            field.TemplateControl = Me
            field.ID = "hdnID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim field As New HiddenField()
            hdnTermID = field
            field.TemplateControl = Me
            field.ID = "hdnTermID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim lbl As New Label()
            lbTable = lbl
            lbl.TemplateControl = Me
            ' The style sheet theme is applied before the explicit properties set below, so those
            ' values take precedence over the theme's.
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTable"
            lbl.Text = "Terminal Report Settings"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim lbl As New Label()
            lblinform = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblinform"
            lbl.Text = "Columns marked (*) are Required"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim dropDown As New DropDownList()
            drpCurrentAcademicYear = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpCurrentAcademicYear"
            ' Binding shows the AcademicYear column and posts YearID as the value, so whatever
            ' data the base page binds must carry both columns.
            dropDown.DataTextField = "AcademicYear"
            dropDown.DataValueField = "YearID"
            ' Each selection posts the form at once, so
            ' drpCurrentAcademicYear_SelectedIndexChanged runs on the server as soon as the user
            ' picks a year.
            dropDown.AutoPostBack = True
            AddHandler dropDown.SelectedIndexChanged, AddressOf drpCurrentAcademicYear_SelectedIndexChanged
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim dropDown As New DropDownList()
            drpCurrentTerm = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpCurrentTerm"
            ' Same contract as the year list: bound data must supply TermName for display and
            ' TermID as the value.
            dropDown.DataTextField = "TermName"
            dropDown.DataValueField = "TermID"
            ' A term change also posts back immediately and raises
            ' drpCurrentTerm_SelectedIndexChanged.
            dropDown.AutoPostBack = True
            AddHandler dropDown.SelectedIndexChanged, AddressOf drpCurrentTerm_SelectedIndexChanged
            Return dropDown
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim lbl As New Label()
            lbTitle = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTitle"
            lbl.Text = "Exam Name:"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtExamName() As TextBox
            Dim box As New TextBox()
            txtExamName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExamName"
            box.Width = New Unit(250.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqType() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            reqType = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "reqType"
            validator.ErrorMessage = "Required"
            ' The target is named by its ID string, so renaming txtExamName also requires changing
            ' this value.
            validator.ControlToValidate = "txtExamName"
            ' Belongs to the Validator group, the same group as btnSave, so clicking Save runs
            ' this check; controls outside the group do not trigger it.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The asterisk becomes the validator's displayed text in place; ErrorMessage is kept
            ' for any summary display.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim lbl As New Label()
            Label1 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label1"
            lbl.Text = "Total Marks"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTotalMark() As TextBox
            Dim box As New TextBox()
            txtTotalMark = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtTotalMark"
            box.Width = New Unit(50.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ErrorMessage = "Required"
            ' Second of two validators on txtTotalMark; this one rejects an empty box, and
            ' cmpValid checks the format.
            validator.ControlToValidate = "txtTotalMark"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmpValid() As CompareValidator
            Dim validator As New CompareValidator()
            cmpValid = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "cmpValid"
            validator.ControlToValidate = "txtTotalMark"
            validator.ErrorMessage = "Total Marks must be a Number"
            validator.ValidationGroup = "Validator"
            validator.Type = ValidationDataType.Double
            ' DataTypeCheck compares against no other value; it only tests that the text parses as
            ' a Double. For example, 75.5 passes and abc fails. An empty box is skipped by compare
            ' validators and is left to RequiredFieldValidator1.
            validator.Operator = ValidationCompareOperator.DataTypeCheck
            ' On failure, focus moves to txtTotalMark.
            validator.SetFocusOnError = True
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim lbl As New Label()
            Label2 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            lbl.Text = "Show on Report?"
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            ' The value is the text true, not a Boolean, so code reading radonRep.SelectedValue
            ' gets the string true or false.
            item.Value = "true"
            ' Yes is preselected so the list starts with a choice before the user touches it.
            item.Selected = True
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' The add order sets the display order: Yes first, then No.
            Dim yesItem As ListItem = __BuildControl__control3()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control4()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradonRep() As RadioButtonList
            Dim radioList As New RadioButtonList()
            radonRep = radioList
            radioList.TemplateControl = Me
            radioList.ApplyStyleSheetSkin(Me)
            radioList.ID = "radonRep"
            ' Lays the two items out side by side.
            radioList.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control2(radioList.Items)
            Return radioList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim btn As New Button()
            btnSave = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSave"
            btn.Text = "Save"
            btn.CssClass = "button"
            ' Clicking Save runs only the validators in the Validator group, which are the three
            ' on the exam name and total marks boxes.
            btn.ValidationGroup = "Validator"
            AddHandler btn.Click, AddressOf btnSave_Click
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            ' DataField must name a column or property of the rows bound to grd; binding fails if
            ' the name is missing.
            field.DataField = "ExamName"
            field.HeaderText = "Exam Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.DataField = "TotalMarks"
            field.HeaderText = "Total Mark"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "OnTermReport"
            field.HeaderText = "On Report?"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            ' Two static strings and one bound string render interleaved as static 0, bound 0,
            ' static 1. This yields an edit link of the form GenExam.aspx?ID= followed by the
            ' ExamID around an image.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""GenExam.aspx?ID=")
            literal.SetStaticString(1, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                  ")
            ' The bound string is filled only when the row containing this literal is data-bound.
            AddHandler literal.DataBinding, AddressOf __DataBind__control11
            Return literal
        End Function

        ''' <summary>
        ''' Runs once per grid row during DataBind. Eval resolves ExamID against that row's data
        ''' item, so an ExamID of 12 produces href GenExam.aspx?ID=12.
        ''' </summary>
        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' The value is converted to text with the current culture before it is placed into the
            ' link.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ExamID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control11()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            ' The template builds a fresh copy of the edit link for each data row. No extraction
            ' delegate is given, so this column supports no two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LinkButton
            Dim link As New LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            ' Every row's copy gets the same ID; each grid row is its own naming container, which
            ' keeps the rendered IDs distinct.
            link.ID = "lbtnDelete"
            ' Returning the confirm result cancels the postback when the user answers Cancel.
            link.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The Delete command name makes the grid raise RowDeleting for the clicked row, which
            ' grd_Delete handles.
            link.CommandName = "Delete"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                        "))
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim link As LinkButton = __BuildControl__control14()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As DataControlFieldCollection)
            Dim examNameField As BoundField = __BuildControl__control6()
            __ctrl.Add(examNameField)
            Dim totalMarksField As BoundField = __BuildControl__control7()
            __ctrl.Add(totalMarksField)
            Dim onReportField As BoundField = __BuildControl__control8()
            __ctrl.Add(onReportField)
            Dim editField As TemplateField = __BuildControl__control9()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control12()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' One-slot array; ExamID becomes the row key kept in DataKeys, so the key of the row
            ' being deleted is available to the RowDeleting handler.
            Dim keyNames(0) As String
            keyNames(0) = "ExamID"
            grid.DataKeyNames = keyNames
            ' Columns come only from the five fields added below; no extra columns are generated
            ' from the data.
            grid.AutoGenerateColumns = False
            __BuildControl__control5(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' The two hidden fields come before the table and render no visible output.
            Dim idField As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim termIdField As HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Academic Year:</td>" & vbCrLf & "                <td>" & vbCrLf & "                "))
            Dim yearList As DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Term:</td>" & vbCrLf & "                <td>" & vbCrLf & "                "))
            Dim termList As DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            ' Built before its validator, which refers to it by the ID set in the builder.
            Dim examNameBox As TextBox = __BuildControltxtExamName()
            parser.AddParsedSubObject(examNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim examNameValidator As RequiredFieldValidator = __BuildControlreqType()
            parser.AddParsedSubObject(examNameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim totalMarkLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(totalMarkLabel)
            parser.AddParsedSubObject(New LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim totalMarkBox As TextBox = __BuildControltxtTotalMark()
            parser.AddParsedSubObject(totalMarkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim totalMarkValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(totalMarkValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim numberValidator As CompareValidator = __BuildControlcmpValid()
            parser.AddParsedSubObject(numberValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim reportLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(reportLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            ' The Set Title link follows the radio list in the same cell.
            Dim reportList As RadioButtonList = __BuildControlradonRep()
            parser.AddParsedSubObject(reportList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <a href=""GenTitle.aspx"">Set Title</a>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            ' Save sits in the table footer next to a plain Cancel button that only navigates in
            ' the browser.
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The exam grid is placed after the settings table.
            Dim examGrid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(examGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_setups_genexam_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is initialized before the content templates are registered and their
            ' controls built, so later parsing and binding see the chosen culture.
            Me.InitializeCulture()
            ' These keys must match ContentPlaceHolder IDs in the master page; the templates are
            ' instantiated into those placeholders.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace literals sit directly on the page; all visible markup arrives
            ' through the master page and its content areas.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, before the control tree is built on top of it.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup-like input when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant for this page type; the framework uses it in view state checks, so it
            ' must stay the same across requests.
            Return 1439148976
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base page, which runs the full page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

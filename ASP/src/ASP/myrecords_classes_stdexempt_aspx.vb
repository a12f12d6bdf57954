' Builds the control tree for a page where a user picks a class, subject, academic year and term,
' then sees the class's students in a paged grid with an exemption checkbox per student. The
' constructor fills shared file dependencies once, and FrameworkInitialize calls BuildControlTree,
' which places BuildMainContent into the master page's mainContent region. BuildMainContent
' assembles the hidden fields, error panel, selection panel, grid and Save button in render order.
' Handlers for the lists, buttons and grid paging, and the fields each Build method fills, come
' from the inherited myRecords_Classes_StdExempt class. Grid cells are filled during data binding
' by the DataBind methods, which read the current row through Eval.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes

Namespace ASP

    ''' <summary>
    ''' Serves StdExempt.aspx as an HTTP handler that needs session state; each named control
    ''' outside the grid is stored in an inherited field, so base-class handlers work on the same
    ''' instances built here.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myrecords_classes_stdexempt_aspx
        Inherits myRecords_Classes_StdExempt
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances: the first construction fills fileDependencies and sets
        ''' this, and later instances skip that block and reuse the list.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list from GetWrappedFileDependencies, which FrameworkInitialize adds
        ''' to each instance.
        ''' </summary>
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/StdExempt.aspx"
            If Not initialized Then
                stringResource = Nothing
                ' Dim dependencies(3) gives an upper bound of 3, so the array holds four paths at
                ' indexes 0 through 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Classes/StdExempt.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Classes/StdExempt.aspx.cs"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is measured in seconds and sits outside the one-time block, so it is
            ' set again on every construction.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildHdnClassID() As HiddenField
            Dim ctl As New HiddenField()
            ' The new control goes into the inherited field before it is configured, so base-class
            ' code reads this exact instance; the other Build methods follow the same pattern.
            hdnClassID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnClassID"
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildHdnSubjectID() As HiddenField
            Dim ctl As New HiddenField()
            ' DataBindExemptCheckBox reads this field's Value for every grid row, so it must hold
            ' the chosen subject before the grid is bound.
            hdnSubjectID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnSubjectID"
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildHdnTermID() As HiddenField
            Dim ctl As New HiddenField()
            hdnTermID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnTermID"
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildLblError() As Label
            Dim ctl As New Label()
            lblError = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblError"
            ' With view state off, Text is not carried across postbacks, so any error text must be
            ' set again on each request that shows it.
            ctl.EnableViewState = False
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildPnlError() As Panel
            Dim ctl As New Panel()
            pnlError = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlError"
            ' The panel starts hidden; until code sets Visible to True, neither the list markup
            ' nor lblError is rendered.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            ' Children are added in render order (opening markup, lblError, closing markup), which
            ' puts the label text inside the ul element.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = BuildLblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildLabel2() As Label
            Dim ctl As New Label()
            Label2 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Label2"
            ctl.Text = "Class:"
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildClassBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' RequiredFieldValidator2 compares the selected value with its InitialValue, which
            ' stays at its default empty string here, so leaving '-' selected fails validation.
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub BuildClassItems(items As ListItemCollection)
            ' This runs once while the list is built, so '-' is the first item before any data
            ' bind.
            Dim item As ListItem = BuildClassBlankItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildDopClass() As DropDownList
            Dim ctl As New DropDownList()
            dopClass = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopClass"
            ' AppendDataBoundItems keeps the '-' item at index 0 when the list is data-bound, and
            ' each bind appends its rows after the items already present instead of replacing
            ' them.
            ctl.AppendDataBoundItems = True
            ctl.DataTextField = "ClassName"
            ctl.DataValueField = "ClassID"
            ctl.Width = New Unit(150.0, UnitType.Pixel)
            ' AutoPostBack posts the form as soon as the class changes and raises
            ' dopClass_SelectedIndexChanged.
            ctl.AutoPostBack = True
            BuildClassItems(ctl.Items)
            AddHandler ctl.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator2"
            ctl.ControlToValidate = "dopClass"
            ctl.ErrorMessage = "Required"
            ' This is the same group as RequiredFieldValidator4 and btnSubmit, so only the Submit
            ' click runs these checks; btnSave has no group and is not blocked by them.
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            ' Validators are Label-based, so this literal becomes the Text shown beside the list,
            ' while ErrorMessage is the text meant for a summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildLabel1() As Label
            Dim ctl As New Label()
            Label1 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Label1"
            ctl.Text = "Subject:"
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildSubjectBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub BuildSubjectItems(items As ListItemCollection)
            Dim item As ListItem = BuildSubjectBlankItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildDopSubject() As DropDownList
            Dim ctl As New DropDownList()
            dopSubject = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopSubject"
            ' This list matches dopClass except that it has no AutoPostBack and no handler, so the
            ' chosen subject only reaches the server with the next postback, such as the Submit
            ' click.
            ctl.AppendDataBoundItems = True
            ctl.DataTextField = "SubjectName"
            ctl.DataValueField = "SubjectID"
            ctl.Width = New Unit(200.0, UnitType.Pixel)
            BuildSubjectItems(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator4"
            ' This validator works like RequiredFieldValidator2, but it checks dopSubject and its
            ' '-' entry.
            ctl.ControlToValidate = "dopSubject"
            ctl.ErrorMessage = "Required"
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildDrpCurrentAcademicYear() As DropDownList
            Dim ctl As New DropDownList()
            drpCurrentAcademicYear = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "drpCurrentAcademicYear"
            ctl.DataTextField = "AcademicYear"
            ctl.DataValueField = "YearID"
            ' A change of year posts back at once and raises
            ' drpCurrentAcademicYear_SelectedIndexChanged.
            ctl.AutoPostBack = True
            AddHandler ctl.SelectedIndexChanged, AddressOf drpCurrentAcademicYear_SelectedIndexChanged
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildDrpCurrentTerm() As DropDownList
            Dim ctl As New DropDownList()
            drpCurrentTerm = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "drpCurrentTerm"
            ' Without AppendDataBoundItems, a data bind replaces all term items; there is no blank
            ' entry and no validator for this list.
            ctl.DataTextField = "TermName"
            ctl.DataValueField = "TermID"
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildBtnSubmit() As Button
            Dim ctl As New Button()
            btnSubmit = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnSubmit"
            ctl.Text = "Submit"
            ctl.CssClass = "button"
            ' Clicking Submit validates only the "Validator" group, that is, the class and subject
            ' selections.
            ctl.ValidationGroup = "Validator"
            AddHandler ctl.Click, AddressOf btnSubmit_Click
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildPnlClassDetails() As Panel
            Dim ctl As New Panel()
            pnlClassDetails = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlClassDetails"
            ctl.Visible = True
            Dim parser As IParserAccessor = ctl
            ' The panel's opening markup is taken from the page's string resource by offset and
            ' length rather than from a literal string, and Label2 follows right after it.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(141899, 330, True))
            Dim classLabel As Label = BuildLabel2()
            parser.AddParsedSubObject(classLabel)
            ' Each literal closes one table cell and opens the next, so the order of these calls
            ' decides which cell each control lands in.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = BuildDopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = BuildRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = BuildLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = BuildDopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = BuildRequiredFieldValidator4()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Academic Year:</td>" & vbCrLf & "                    <td>" & vbCrLf & "                    "))
            Dim yearList As DropDownList = BuildDrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Term:</td>" & vbCrLf & "                    <td>" & vbCrLf & "                    "))
            Dim termList As DropDownList = BuildDrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr> " & vbCrLf & "            </tbody>         " & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim submitButton As Button = BuildBtnSubmit()
            parser.AddParsedSubObject(submitButton)
            ' Cancel is plain HTML that navigates to AssessmentMain.aspx in the browser, with no
            ' postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='AssessmentMain.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
            ' Two static strings and one bound string render as static 0, then bound 0, then
            ' static 1: whitespace, the row number, and then '.' with whitespace.
            Dim ctl As New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                   ")
            ctl.SetStaticString(1, "." & vbCrLf & "                ")
            AddHandler ctl.DataBinding, AddressOf DataBindRowNumber
            Return ctl
        End Function

        Public Sub DataBindRowNumber(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts across the whole data source, not the current page; with
            ' PageSize 30, the first row of the second page has index 30 and shows "31.".
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub BuildRowNumberTemplate(container As Control)
            Dim literal As DataBoundLiteralControl = BuildRowNumberLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Sub ApplyRowNumberItemStyle(style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' The template builder calls BuildRowNumberTemplate once per row, so each row gets its
            ' own literal and its own DataBinding handler.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRowNumberTemplate), Nothing)
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            ' This call runs after the Center assignment and sets Left, so the cells of this
            ' column end up left-aligned.
            ApplyRowNumberItemStyle(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function BuildStudentIdField() As BoundField
            Dim field As New BoundField()
            ' The column is bound straight to StudentID, which is also the grid's data key.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function BuildStudentNameLiteral() As DataBoundLiteralControl
            Dim ctl As New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                    ")
            ctl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctl.DataBinding, AddressOf DataBindStudentName
            Return ctl
        End Function

        Public Sub DataBindStudentName(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads StudentID from the row currently being bound, so this works only during
            ' the grid's data binding; Utilities.FieldNames.StudentName maps the ID to display
            ' text, and Convert.ToString returns an empty string for Nothing.
            literal.SetDataBoundString(0, Convert.ToString(Utilities.FieldNames.StudentName(MyBase.Eval("StudentID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub BuildStudentNameTemplate(container As Control)
            Dim literal As DataBoundLiteralControl = BuildStudentNameLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildStudentNameField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildStudentNameTemplate), Nothing)
            field.HeaderText = "Student Name"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function BuildClassNameLiteral() As DataBoundLiteralControl
            Dim ctl As New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                    ")
            ctl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctl.DataBinding, AddressOf DataBindClassName
            Return ctl
        End Function

        Public Sub DataBindClassName(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' The same per-row pattern applies to ClassID: Utilities.FieldNames.ClassName is
            ' called once for each bound row.
            literal.SetDataBoundString(0, Convert.ToString(Utilities.FieldNames.ClassName(MyBase.Eval("ClassID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub BuildClassNameTemplate(container As Control)
            Dim literal As DataBoundLiteralControl = BuildClassNameLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildClassNameField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildClassNameTemplate), Nothing)
            field.HeaderText = "Class"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function BuildDormNameLiteral() As DataBoundLiteralControl
            Dim ctl As New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                    ")
            ctl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctl.DataBinding, AddressOf DataBindDormName
            Return ctl
        End Function

        Public Sub DataBindDormName(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' The "Res. Status" column shows whatever Utilities.FieldNames.DormName returns for
            ' the row's DormID.
            literal.SetDataBoundString(0, Convert.ToString(Utilities.FieldNames.DormName(MyBase.Eval("DormID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub BuildDormNameTemplate(container As Control)
            Dim literal As DataBoundLiteralControl = BuildDormNameLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildDormNameField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDormNameTemplate), Nothing)
            field.HeaderText = "Res. Status"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function BuildExemptCheckBox() As CheckBox
            Dim ctl As New CheckBox()
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ' Every row gets its own CheckBox with the ID chkExempt; because each grid row is a
            ' naming container, the IDs do not clash and code can find the box within a row by
            ' this ID.
            ctl.ID = "chkExempt"
            AddHandler ctl.DataBinding, AddressOf DataBindExemptCheckBox
            Return ctl
        End Function

        Public Sub DataBindExemptCheckBox(sender As Object, e As EventArgs)
            Dim box As CheckBox = CType(sender, CheckBox)
            Dim container As IDataItemContainer = CType(box.BindingContainer, IDataItemContainer)
            ' Three values come from the current row (StudentID, ClassID, TermID) and one, the
            ' subject in hdnSubjectID, is the same for every row; the Boolean from
            ' Utilities.FieldNames.exempted sets the box's initial tick.
            box.Checked = Utilities.FieldNames.exempted(MyBase.Eval("StudentID"), CObj(hdnSubjectID.Value), MyBase.Eval("ClassID"), MyBase.Eval("TermID"))
        End Sub

        <DebuggerNonUserCode>
        Private Sub BuildExemptTemplate(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As CheckBox = BuildExemptCheckBox()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode>
        Private Sub ApplyExemptItemStyle(style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildExemptField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildExemptTemplate), Nothing)
            field.HeaderText = "Exempted"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            ' Center is applied again, so the exemption cells stay centered.
            ApplyExemptItemStyle(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Sub BuildClasslistColumns(columns As DataControlFieldCollection)
            ' Columns are added in display order: row number, student ID, name, class, residence
            ' status and exemption; AutoGenerateColumns is off, so no other columns appear.
            Dim rowNumberField As TemplateField = BuildRowNumberField()
            columns.Add(rowNumberField)
            Dim studentIdField As BoundField = BuildStudentIdField()
            columns.Add(studentIdField)
            Dim studentNameField As TemplateField = BuildStudentNameField()
            columns.Add(studentNameField)
            Dim classNameField As TemplateField = BuildClassNameField()
            columns.Add(classNameField)
            Dim dormNameField As TemplateField = BuildDormNameField()
            columns.Add(dormNameField)
            Dim exemptField As TemplateField = BuildExemptField()
            columns.Add(exemptField)
        End Sub

        <DebuggerNonUserCode>
        Private Function BuildGrdClasslist() As GridView
            Dim ctl As New GridView()
            grdClasslist = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "grdClasslist"
            ' Without a data source control, the grid does not change page on its own;
            ' grd_NextPage, attached below, must set the new PageIndex and rebind for a page
            ' change to show.
            ctl.AllowPaging = True
            ctl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' With DataKeyNames set, the grid keeps each row's StudentID in DataKeys, indexed like
            ' the rows on the current page.
            ctl.DataKeyNames = keyNames
            ctl.PageSize = 30
            BuildClasslistColumns(ctl.Columns)
            AddHandler ctl.PageIndexChanging, AddressOf grd_NextPage
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Function BuildBtnSave() As Button
            Dim ctl As New Button()
            btnSave = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnSave"
            ctl.Text = "Save All"
            ctl.CssClass = "button"
            ' The button starts hidden until code shows it, and having no ValidationGroup, it is
            ' not held back by the class and subject validators.
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf btnSave_Click
            Return ctl
        End Function

        <DebuggerNonUserCode>
        Private Sub BuildMainContent(container As Control)
            Dim parser As IParserAccessor = container
            ' Controls are added in the order they render: three hidden fields, the error panel,
            ' the selection panel, a spacer paragraph, the grid and the centered Save button.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim classIdField As HiddenField = BuildHdnClassID()
            parser.AddParsedSubObject(classIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim subjectIdField As HiddenField = BuildHdnSubjectID()
            parser.AddParsedSubObject(subjectIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim termIdField As HiddenField = BuildHdnTermID()
            parser.AddParsedSubObject(termIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = BuildPnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim detailsPanel As Panel = BuildPnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = BuildGrdClasslist()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>" & vbCrLf & "        <center>" & vbCrLf & "            "))
            Dim saveButton As Button = BuildBtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </center>" & vbCrLf & "    </p>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub BuildControlTree(target As myrecords_classes_stdexempt_aspx)
            ' The browser keeps its scroll position across the postbacks from list changes, paging
            ' and buttons.
            target.MaintainScrollPositionOnPostBack = True
            ' The page has a master, so its visible content must come through AddContentTemplate
            ' below, and mainContent must match a placeholder ID in the master.
            target.MasterPageFile = "~/myRecords/iRecord.master"
            target.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = target
            ' Only whitespace is added to the page itself; all visible content arrives through the
            ' mainContent template.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first, then the control tree is built anew for each instance, so
            ' every Build method runs once per request.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' ValidateInput turns on request validation for form, query string and cookie values,
            ' which is checked when those collections are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The value is fixed, so every instance of this page type returns the same number.
            Return 699413058
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            ' Hands the request to the base Page pipeline, which drives the page life cycle,
            ' including FrameworkInitialize and the event handlers.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

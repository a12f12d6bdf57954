' Builds the class list page's control tree at run time. The constructor registers the page's file
' dependencies once per application domain. FrameworkInitialize then attaches the master page and
' gives the master a template for its mainContent placeholder. When that template runs,
' BuildMainContent creates each control through its Build function, which also stores the control
' in the inherited field so the base-class event handlers can reach it. The form has a class
' dropdown checked by a required validator, a dormitory dropdown and a Display button in the
' validator's group, followed by a paged nine-column student grid whose first column is a running
' row number.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_classlist_aspx
        Inherits myTeacher_Classes_ClassList

        ''' <summary>
        ''' Shared by every instance, so once this flag is True, later instances reuse the stored
        ''' dependency list instead of building it again.
        ''' </summary>
        Private Shared pageInitialized As Boolean
        Private Shared pageStringResource As Object
        ''' <summary>
        ''' Holds the wrapped list that FrameworkInitialize hands to AddWrappedFileDependencies, so
        ''' the constructor must fill it before that call.
        ''' </summary>
        Private Shared pageFileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/ClassList.aspx"
            If Not pageInitialized Then
                pageStringResource = Nothing
                ' An upper bound of 3 gives four slots, one for each dependency path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/ClassList.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/ClassList.aspx.cs"
                pageFileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                pageInitialized = True
            End If
            ' This is set on every construction, outside the one-time block, because
            ' Server.ScriptTimeout applies to the current request and is not cached with the
            ' dependencies.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildHdnExamTypeID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Assigning the new control to the inherited field lets base-class code read the
            ' hidden value. The field stays Nothing until the mainContent template is
            ' instantiated.
            hdnExamTypeID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnExamTypeID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The page's stylesheet theme skin, if any, is applied before the properties below, so
            ' the values set here override the skin's defaults.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Class List"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ' Starts empty, so the header's second row shows nothing until other page code sets
            ' Text.
            ctrl.Text = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildClassPlaceholderItem() As ListItem
            Dim item As New ListItem()
            ' The placeholder's empty Value is what RequiredFieldValidator4 treats as no
            ' selection, because the validator's InitialValue keeps its empty default.
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub AddClassItems(items As ListItemCollection)
            Dim item As ListItem = BuildClassPlaceholderItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' Keeps the "-" placeholder at the top when class rows are bound later. With False,
            ' binding would clear it, the first real class would be preselected and the validator
            ' could not fail.
            ctrl.AppendDataBoundItems = True
            ' Changing the class posts back at once and raises dopClass_SelectedIndexChanged,
            ' which is inherited from the base class.
            ctrl.AutoPostBack = True
            ctrl.DataTextField = "ClassName"
            ' Bound rows must expose ClassName and ClassID columns, and the ClassID of the chosen
            ' row becomes SelectedValue.
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(135.0, UnitType.Pixel)
            AddClassItems(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' The dropdown is found by this ID string, so it must match the ID set in
            ' BuildDopClass.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' Shares the Validator group with btnSave, so a Display click is stopped while "-" is
            ' selected. The dropdown's own auto postback does not validate, so it is never stopped
            ' by this validator.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child becomes the validator's Text, which is what shows beside the dropdown.
            ' ErrorMessage "Required" is kept for a ValidationSummary, if the page has one.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLblDorm() As Label
            Dim ctrl As New Label()
            lblDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDorm"
            ctrl.Text = "Dormitory / House:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDormPlaceholderItem() As ListItem
            Dim item As New ListItem()
            ' Also has an empty value, but no validator points at drpDorm, so choosing a dormitory
            ' is optional.
            item.Text = "- Not Applicable -"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub AddDormItems(items As ListItemCollection)
            Dim item As ListItem = BuildDormPlaceholderItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDrpDorm() As DropDownList
            Dim ctrl As New DropDownList()
            drpDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpDorm"
            ctrl.DataTextField = "Dormitory"
            ctrl.DataValueField = "DormID"
            ctrl.AppendDataBoundItems = True
            AddDormItems(ctrl.Items)
            ' Without AutoPostBack, this handler runs only on the next postback, such as a Display
            ' click, and before that button's Click handler.
            AddHandler ctrl.SelectedIndexChanged, AddressOf drpDorm_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Display"
            ctrl.CssClass = "button"
            ' btnSave_Click runs only after every validator in the Validator group passes.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
            ' Two static strings and one bound slot render as static 0, bound 0, static 1, so the
            ' row number sits between the two whitespace runs.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                   ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            ' BindRowNumber fills the bound slot while each row is data-bound.
            AddHandler ctrl.DataBinding, AddressOf BindRowNumber
            Return ctrl
        End Function

        ''' <summary>
        ''' The cast requires a BindingContainer that implements IDataItemContainer, such as a
        ''' GridViewRow. DataItemIndex counts across the whole data source, so with PageSize 25 the
        ''' first row on the second page shows 26, not 1.
        ''' </summary>
        Public Sub BindRowNumber(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CType(CultureInfo.CurrentCulture, IFormatProvider)))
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
            ' Nothing for the extract method means no values are read back from this column.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRowNumberTemplate), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStudentIdField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Student ID"
            ' Each DataField name must exist in the bound rows, or binding throws.
            field.DataField = "StudentID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStudentNameField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Student Name"
            field.DataField = "StudentName"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildClassNameField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Class "
            field.DataField = "ClassName"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTermNameField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Term"
            field.DataField = "TermName"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildAcademicYearField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Academic Year"
            field.DataField = "AcademicYear"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDormitoryField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Dormitory"
            field.DataField = "Dormitory"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildScholarshipField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Scholarship"
            ' The header says Scholarship, but the value comes from the Name column of the bound
            ' rows.
            field.DataField = "Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDateAssignedField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Date Assigned"
            field.DataField = "DateAssigned"
            ' Everything after the colon is a custom format, so the output starts with a space,
            ' then shows the abbreviated weekday, the unpadded day with a period, the full month
            ' name and the four-digit year in parentheses.
            field.DataFormatString = "{0: ddd, d. MMMM (yyyy)}"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildColumns(columns As DataControlFieldCollection)
            ' The order of the Add calls sets the column order: number, student ID, name, class,
            ' term, year, dormitory, scholarship and date assigned.
            Dim rowNumberField As TemplateField = BuildRowNumberField()
            columns.Add(rowNumberField)
            Dim studentIdField As BoundField = BuildStudentIdField()
            columns.Add(studentIdField)
            Dim studentNameField As BoundField = BuildStudentNameField()
            columns.Add(studentNameField)
            Dim classNameField As BoundField = BuildClassNameField()
            columns.Add(classNameField)
            Dim termNameField As BoundField = BuildTermNameField()
            columns.Add(termNameField)
            Dim academicYearField As BoundField = BuildAcademicYearField()
            columns.Add(academicYearField)
            Dim dormitoryField As BoundField = BuildDormitoryField()
            columns.Add(dormitoryField)
            Dim scholarshipField As BoundField = BuildScholarshipField()
            columns.Add(scholarshipField)
            Dim dateAssignedField As BoundField = BuildDateAssignedField()
            columns.Add(dateAssignedField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildGrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Only these nine columns render. With True, every source column would also be
            ' appended after them.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' Every data source bound to grd must contain StudentID, and each row's value is then
            ' available through grd.DataKeys by row index.
            ctrl.DataKeyNames = keyNames
            ctrl.AllowPaging = True
            ' Shows 25 rows per page, and the numbers from BindRowNumber continue across pages.
            ctrl.PageSize = 25
            BuildColumns(ctrl.Columns)
            ' A grid fed through DataSource does not page by itself, so grd_PageIndexChanging must
            ' set PageIndex and rebind. Without a handler, a page change throws.
            AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(container As Control)
            ' Children are added in the order they render, so the literals and controls below
            ' interleave exactly as the table markup: header, class row, dormitory row, footer
            ' button, then the grid after a rule.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim examTypeField As HiddenField = BuildHdnExamTypeID()
            parser.AddParsedSubObject(examTypeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & " <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = BuildLbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = BuildLblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "<tbody>" & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = BuildLabel1()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = BuildDopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = BuildRequiredFieldValidator4()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>         " & vbCrLf & "<tr>" & vbCrLf & "                <td>"))
            Dim dormLabel As Label = BuildLblDorm()
            parser.AddParsedSubObject(dormLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim dormList As DropDownList = BuildDrpDorm()
            parser.AddParsedSubObject(dormList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & "</tbody>" & vbCrLf & "<tfoot>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim saveButton As Button = BuildBtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "&nbsp;</td>" & vbCrLf & "</tr>" & vbCrLf & "</tfoot>" & vbCrLf & "</table>" & vbCrLf & " <p>&nbsp;</p>" & vbCrLf & "<hr />" & vbCrLf & "   "))
            Dim grid As GridView = BuildGrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(pageControl As myteacher_classes_classlist_aspx)
            ' The master must define a ContentPlaceHolder with ID mainContent to receive the
            ' template added below.
            pageControl.MasterPageFile = "~/myTeacher/iTeacher.master"
            pageControl.Title = "Untitled Page"
            ' Runs before any control is built, so CurrentCulture is settled before binding
            ' formats the row numbers and dates.
            Me.InitializeCulture()
            ' The template is only stored here. BuildMainContent runs when the master instantiates
            ' mainContent, and only then are the control fields assigned.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = pageControl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base setup must come first, then the control tree is built, the dependencies are
            ' registered and request validation is turned on.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(pageStringResource, 0)
            BuildControlTree(Me)
            ' Adds the list prepared in the constructor, so the runtime tracks the four listed
            ' files for this page.
            MyBase.AddWrappedFileDependencies(pageFileDependencies)
            ' Turns on request validation, so later reads of Form, QueryString or Cookies are
            ' checked for dangerous-looking input and throw on a match.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -16461230
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the full control tree of a page where a user picks a class and previous/current year and
' term, sets an assigned date, and then works with a paged grid of that class's students. Each
' student row has dormitory and scholarship drop-downs, a present checkbox and a per-row Save
' button. FrameworkInitialize calls BuildControlTree, which registers BuildControlContent1 as the
' "mainContent" template; that template lays out three hidden fields and two panels. Each
' BuildControl method creates one control, stores it in the matching inherited field, configures
' it and wires its events to inherited handlers. hdnSchoolID is shared state: both object data
' sources read its Value to filter their lists.
Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class for ~/myRecords/Classes/AutoAssignClass.aspx. It inherits the code-behind class,
    ''' which holds the control fields and event handlers. It also serves as the HTTP handler for
    ''' that path.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_classes_autoassignclass_aspx
        Inherits myRecords_Classes_AutoAssignClass
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the dependency list is built only while this flag is
        ''' still False.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize; it is set to Nothing on first
        ''' construction.
        ''' </summary>
        Private Shared stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list built once in the constructor and added to every instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared fileDependencies As Object

        ''' <summary>
        ''' Sets the page's virtual path. On first use it builds the shared file dependency list.
        ''' </summary>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/AutoAssignClass.aspx"
            ' The check and the assignment at the end are not locked, so two first requests
            ' arriving together may each build the list; both build the same list.
            If Not initialized Then
                stringResource = Nothing
                ' A bound of 3 makes a four-element array, one slot for each of the markup, master
                ' page, master code and page code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Classes/AutoAssignClass.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Classes/AutoAssignClass.aspx.cs"
                ' The base class wraps the virtual paths into the form that
                ' AddWrappedFileDependencies later accepts.
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' The timeout is in seconds and is set on every instance, not only the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Each hidden field builder assigns the inherited field before setting the ID, so
        ''' code-behind can reach the control through the field.
        ''' </summary>
        Private Function BuildControlhdnStudentID() As HiddenField
            Dim hidden As New HiddenField()
            hdnStudentID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnStudentID"
            Return hidden
        End Function

        Private Function BuildControlhdnClassID() As HiddenField
            Dim hidden As New HiddenField()
            hdnClassID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnClassID"
            Return hidden
        End Function

        ''' <summary>
        ''' hdnSchoolID is the ControlID read by both data sources' Param1, so whatever code-behind
        ''' stores in its Value filters the dormitory and scholarship lists.
        ''' </summary>
        Private Function BuildControlhdnSchoolID() As HiddenField
            Dim hidden As New HiddenField()
            hdnSchoolID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnSchoolID"
            Return hidden
        End Function

        ''' <summary>
        ''' Caption placed in the header row of the class details table.
        ''' </summary>
        Private Function BuildControllbTable() As Label
            Dim lbl As New Label()
            lbTable = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTable"
            lbl.Text = "Class Student Update"
            Return lbl
        End Function

        Private Function BuildControllblinform() As Label
            Dim lbl As New Label()
            lblinform = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblinform"
            lbl.Text = "Click on the present checkbox to mark as present"
            Return lbl
        End Function

        Private Function BuildControlLabel2() As Label
            Dim lbl As New Label()
            Label2 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            lbl.Text = "Class:"
            Return lbl
        End Function

        ''' <summary>
        ''' Leading placeholder item for the class list. Its empty Value is what
        ''' RequiredFieldValidator2 treats as "nothing chosen".
        ''' </summary>
        Private Function BuildClassEmptyItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        Private Sub BuildClassItems(ByVal items As ListItemCollection)
            Dim item As ListItem = BuildClassEmptyItem()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' Class selector. Its items come from binding on ClassName and ClassID, after the "-"
        ''' placeholder.
        ''' </summary>
        Private Function BuildControldopClass() As DropDownList
            Dim drp As New DropDownList()
            dopClass = drp
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "dopClass"
            ' With AppendDataBoundItems set, binding adds classes after the "-" item instead of
            ' clearing it, so the placeholder stays first.
            drp.AppendDataBoundItems = True
            drp.DataTextField = "ClassName"
            drp.DataValueField = "ClassID"
            drp.Width = New Unit(150.0, UnitType.Pixel)
            ' The placeholder must be added here, before any binding, for it to stay at index 0.
            BuildClassItems(drp.Items)
            ' AutoPostBack is not set, so this event fires on the next postback, such as Continue,
            ' when the selection has changed since the last render.
            AddHandler drp.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return drp
        End Function

        ''' <summary>
        ''' Requires a class choice. InitialValue is left empty, so keeping "-" (value "") fails
        ''' validation and the validator shows "*".
        ''' </summary>
        Private Function BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' The validator finds dopClass by ID within the same naming container, which here is
            ' the content area.
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Required"
            ' Shares the "Validator" group with btnContinue and RequiredFieldValidator1, so only
            ' Continue is blocked by these validators. Buttons with no group, such as Mark All,
            ' are not blocked.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The "*" literal becomes the validator's inline text, while ErrorMessage "Required"
            ' is kept for a validation summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Previous academic year list. Text is AcademicYear and value is YearID.
        ''' </summary>
        Private Function BuildControldrpPrevAccYear() As DropDownList
            Dim drp As New DropDownList()
            drpPrevAccYear = drp
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "drpPrevAccYear"
            drp.DataTextField = "AcademicYear"
            drp.DataValueField = "YearID"
            ' AutoPostBack posts the form as soon as the selection changes, so
            ' drpPrevAccYear_SelectedIndexChanged runs right away.
            drp.AutoPostBack = True
            AddHandler drp.SelectedIndexChanged, AddressOf drpPrevAccYear_SelectedIndexChanged
            Return drp
        End Function

        Private Function BuildControldrpPrevTerm() As DropDownList
            Dim drp As New DropDownList()
            drpPrevTerm = drp
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "drpPrevTerm"
            drp.DataTextField = "TermName"
            drp.DataValueField = "TermID"
            Return drp
        End Function

        ''' <summary>
        ''' Disabled, so the user sees the current academic year but cannot change it here.
        ''' </summary>
        Private Function BuildControldrpCurrentAcademicYear() As DropDownList
            Dim drp As New DropDownList()
            drpCurrentAcademicYear = drp
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "drpCurrentAcademicYear"
            drp.DataTextField = "AcademicYear"
            ' Unlike drpPrevAccYear, both text and value come from AcademicYear, so SelectedValue
            ' is the year text itself.
            drp.DataValueField = "AcademicYear"
            drp.Enabled = False
            Return drp
        End Function

        Private Function BuildControldrpCurrentTerm() As DropDownList
            Dim drp As New DropDownList()
            drpCurrentTerm = drp
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "drpCurrentTerm"
            drp.DataTextField = "TermName"
            drp.DataValueField = "TermID"
            ' Disabled like the current year list, so the current term is display-only.
            drp.Enabled = False
            Return drp
        End Function

        Private Function BuildControllblBeginDate() As Label
            Dim lbl As New Label()
            lblBeginDate = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblBeginDate"
            lbl.Text = "Assigned Date:"
            Return lbl
        End Function

        ''' <summary>
        ''' Date input shown as a text box with a calendar image.
        ''' </summary>
        Private Function BuildControlbdpDate() As BasicFrame.WebControls.BasicDatePicker
            Dim picker As New BasicFrame.WebControls.BasicDatePicker()
            bdpDate = picker
            picker.ApplyStyleSheetSkin(Me)
            picker.ID = "bdpDate"
            ' The display format gives an abbreviated day name, the day without a leading zero,
            ' the full month name and a four-digit year in parentheses.
            picker.DateFormat = "ddd, d. MMMM (yyyy)"
            picker.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
            Return picker
        End Function

        ''' <summary>
        ''' Makes the assigned date mandatory within the "Validator" group that Continue triggers.
        ''' </summary>
        Private Function BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ControlToValidate = "bdpDate"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Continue runs the "Validator" group on the client and the server before
        ''' btnContinue_Click is raised.
        ''' </summary>
        Private Function BuildControlbtnContinue() As Button
            Dim btn As New Button()
            btnContinue = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnContinue"
            btn.CssClass = "button"
            btn.Text = "Continue"
            btn.ValidationGroup = "Validator"
            AddHandler btn.Click, AddressOf btnContinue_Click
            Return btn
        End Function

        ''' <summary>
        ''' Top panel: a two-column table holding the title, the instruction text, the class, year
        ''' and term selectors, the date and the buttons. Literal markup and controls are added in
        ''' document order, so the order of the AddParsedSubObject calls is the rendered order.
        ''' </summary>
        Private Function BuildControlpnlClassDetails() As Panel
            Dim pnl As New Panel()
            pnlClassDetails = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlClassDetails"
            pnl.Visible = True
            Dim parser As IParserAccessor = pnl
            ' Each literal carries the raw HTML between controls. Moving a control call without
            ' its surrounding literals breaks the table structure.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>               " & vbCrLf & "  <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "<td>Previous Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim prevYearList As DropDownList = BuildControldrpPrevAccYear()
            parser.AddParsedSubObject(prevYearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>       " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Previous Term</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim prevTermList As DropDownList = BuildControldrpPrevTerm()
            parser.AddParsedSubObject(prevTermList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim currentYearList As DropDownList = BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(currentYearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & " <tr>" & vbCrLf & "                    <td>Current Term</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim currentTermList As DropDownList = BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(currentTermList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim beginDateLabel As Label = BuildControllblBeginDate()
            parser.AddParsedSubObject(beginDateLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "    <td>" & vbCrLf & "        "))
            Dim datePicker As BasicFrame.WebControls.BasicDatePicker = BuildControlbdpDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim dateValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(dateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td align=""center"" colspan=""2"">" & vbCrLf & "            "))
            Dim continueButton As Button = BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Cancel is a plain HTML button that changes location on the client to Default3.aspx.
            ' It causes no postback, no validation and no server event.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <input class=""button"" onclick=""self.location='Default3.aspx'"" type=""button"" " & vbCrLf & "                value=""Cancel"" />" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
            Return pnl
        End Function

        ''' <summary>
        ''' Mark All starts hidden; nothing here makes it visible, so its visibility has to be set
        ''' on the page before it can be clicked.
        ''' </summary>
        Private Function BuildControlbtnMarkAll() As Button
            Dim btn As New Button()
            btnMarkAll = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnMarkAll"
            btn.Text = "Mark All"
            btn.CssClass = "button"
            btn.Visible = False
            AddHandler btn.Click, AddressOf btnMarkAll_Click
            Return btn
        End Function

        ''' <summary>
        ''' Unmark All mirrors Mark All: hidden at first and wired to btnUnmarkAll_Click.
        ''' </summary>
        Private Function BuildControlbtnUnmarkAll() As Button
            Dim btn As New Button()
            btnUnmarkAll = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnUnmarkAll"
            btn.Text = "Unmark All"
            btn.CssClass = "button"
            btn.Visible = False
            AddHandler btn.Click, AddressOf btnUnmarkAll_Click
            Return btn
        End Function

        ''' <summary>
        ''' Row number cell. The literal renders as static string 0, then the bound string, then
        ''' static string 1.
        ''' </summary>
        Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
            ' Arguments are two static strings and one data-bound string slot.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            ' DataBindRowNumber fills the single bound slot each time the grid binds a row.
            AddHandler literal.DataBinding, AddressOf DataBindRowNumber
            Return literal
        End Function

        ''' <summary>
        ''' Writes a 1-based row number taken from the row's DataItemIndex. On a paged GridView that
        ''' index counts across the whole data source. For example, the third row on the second page
        ''' of 25 has index 27 and shows "28".
        ''' </summary>
        Public Sub DataBindRowNumber(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
            ' The cast requires the literal's binding container to be a data item container, such
            ' as a GridViewRow; in any other container the cast throws.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        Private Sub BuildRowNumberTemplate(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = BuildRowNumberLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        Private Sub BuildRowNumberItemStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' "No" column. Its template has no extract method, because the number is display-only.
        ''' </summary>
        Private Function BuildRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' The template builder calls BuildRowNumberTemplate once per row to create that row's
            ' cell contents.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRowNumberTemplate), Nothing)
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            ' This runs after the Center alignment above, so the item style ends up Left.
            BuildRowNumberItemStyle(field.ItemStyle)
            Return field
        End Function

        Private Sub BuildStudentIDItemStyle(ByVal style As TableItemStyle)
            style.Font.Bold = True
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Bound column showing StudentID as bold, left-aligned text.
        ''' </summary>
        Private Function BuildStudentIDField() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            BuildStudentIDItemStyle(field.ItemStyle)
            Return field
        End Function

        Private Sub BuildStudentNameItemStyle(ByVal style As TableItemStyle)
            style.Font.Bold = True
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        Private Function BuildStudentNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentName"
            field.HeaderText = "Student Name"
            BuildStudentNameItemStyle(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' The empty value matters: a null or DBNull DormID converts to "" in DataBindingDormList
        ''' and selects this "- Not Applicable -" item.
        ''' </summary>
        Private Function BuildDormEmptyItem() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            item.Text = "- Not Applicable -"
            Return item
        End Function

        Private Sub BuildDormItems(ByVal items As ListItemCollection)
            Dim item As ListItem = BuildDormEmptyItem()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' Per-row dormitory list. Each row gets its own instance with ID drpDorm, which stays
        ''' unique because each GridViewRow is a naming container.
        ''' </summary>
        Private Function BuildDormList() As DropDownList
            Dim drp As New DropDownList()
            drp.TemplateControl = Me
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "drpDorm"
            drp.DataTextField = "Dormitory"
            drp.DataValueField = "DormID"
            ' Keeps "- Not Applicable -" ahead of the dormitories when the list binds.
            drp.AppendDataBoundItems = True
            ' ObjectDataSource1 sits in pnlAttendance outside the grid. The list finds it by
            ' walking up its naming containers from the row.
            drp.DataSourceID = "ObjectDataSource1"
            BuildDormItems(drp.Items)
            ' The handler sets the row's saved DormID before the list's items arrive. The list
            ' keeps the value and applies it once its items are bound.
            AddHandler drp.DataBinding, AddressOf DataBindingDormList
            Return drp
        End Function

        ''' <summary>
        ''' Preselects the row's dormitory. MyBase.Eval reads DormID from the page's current data
        ''' item, which during grid binding is this row's item. A DBNull DormID becomes "" and picks
        ''' the Not Applicable item. A DormID missing from the bound list makes the list raise an
        ''' error when it finishes binding.
        ''' </summary>
        Public Sub DataBindingDormList(ByVal sender As Object, ByVal e As EventArgs)
            Dim drp As DropDownList = DirectCast(sender, DropDownList)
            Dim container As IDataItemContainer = DirectCast(drp.BindingContainer, IDataItemContainer)
            ' Skips preselection when no data item is being bound, so Eval is not called without
            ' one.
            If Me.Page.GetDataItem() IsNot Nothing Then
                drp.SelectedValue = Convert.ToString(MyBase.Eval("DormID"), CultureInfo.CurrentCulture)
            End If
        End Sub

        Private Sub BuildDormTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl("               " & vbCrLf & "                    "))
            Dim drp As DropDownList = BuildDormList()
            parser.AddParsedSubObject(drp)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Two-way binding extractor. It reads the row's drpDorm and returns its SelectedValue
        ''' under the key DormID, which is "" when Not Applicable is chosen.
        ''' </summary>
        Public Function ExtractDormValues(ByVal container As Control) As IOrderedDictionary
            Dim drp As DropDownList = DirectCast(container.FindControl("drpDorm"), DropDownList)
            Dim values As New OrderedDictionary()
            ' If the row holds no drpDorm, an empty dictionary is returned rather than failing.
            If drp IsNot Nothing Then
                values("DormID") = drp.SelectedValue
            End If
            Return values
        End Function

        Private Sub BuildDormItemStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Dormitory column. It pairs BuildDormTemplate for creating the row controls with
        ''' ExtractDormValues for reading them back.
        ''' </summary>
        Private Function BuildDormField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDormTemplate), New ExtractTemplateValuesMethod(AddressOf ExtractDormValues))
            field.HeaderText = "Dormitory(Boarding)"
            BuildDormItemStyle(field.ItemStyle)
            Return field
        End Function

        Private Function BuildScholarshipEmptyItem() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            item.Text = "- Not Applicable -"
            Return item
        End Function

        Private Sub BuildScholarshipItems(ByVal items As ListItemCollection)
            Dim item As ListItem = BuildScholarshipEmptyItem()
            items.Add(item)
        End Sub

        ''' <summary>
        ''' Per-row scholarship list bound to ObjectDataSource2 with a "- Not Applicable -" first
        ''' item. It is built the same way as the dormitory list.
        ''' </summary>
        Private Function BuildScholarshipList() As DropDownList
            Dim drp As New DropDownList()
            drp.TemplateControl = Me
            drp.ApplyStyleSheetSkin(Me)
            drp.ID = "drpScholarship"
            drp.DataTextField = "Name"
            ' Disabled, so the user cannot change the preselected scholarship in the grid.
            drp.Enabled = False
            drp.DataValueField = "ScholarshipID"
            drp.AppendDataBoundItems = True
            drp.DataSourceID = "ObjectDataSource2"
            BuildScholarshipItems(drp.Items)
            AddHandler drp.DataBinding, AddressOf DataBindingScholarshipList
            Return drp
        End Function

        ''' <summary>
        ''' Preselects ScholarshipID for the row using the same rules as DataBindingDormList: DBNull
        ''' maps to "" and the Not Applicable item.
        ''' </summary>
        Public Sub DataBindingScholarshipList(ByVal sender As Object, ByVal e As EventArgs)
            Dim drp As DropDownList = DirectCast(sender, DropDownList)
            Dim container As IDataItemContainer = DirectCast(drp.BindingContainer, IDataItemContainer)
            If Me.Page.GetDataItem() IsNot Nothing Then
                drp.SelectedValue = Convert.ToString(MyBase.Eval("ScholarshipID"), CultureInfo.CurrentCulture)
            End If
        End Sub

        Private Sub BuildScholarshipTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim drp As DropDownList = BuildScholarshipList()
            parser.AddParsedSubObject(drp)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Returns the row's selected scholarship under the key ScholarshipID, or an empty
        ''' dictionary when drpScholarship is not found.
        ''' </summary>
        Public Function ExtractScholarshipValues(ByVal container As Control) As IOrderedDictionary
            Dim drp As DropDownList = DirectCast(container.FindControl("drpScholarship"), DropDownList)
            Dim values As New OrderedDictionary()
            If drp IsNot Nothing Then
                values("ScholarshipID") = drp.SelectedValue
            End If
            Return values
        End Function

        Private Sub BuildScholarshipItemStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        Private Function BuildScholarshipField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildScholarshipTemplate), New ExtractTemplateValuesMethod(AddressOf ExtractScholarshipValues))
            field.HeaderText = "Scholarship"
            BuildScholarshipItemStyle(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Present checkbox with ID chkPresent in each row; its checked state is set from the data
        ''' item during binding.
        ''' </summary>
        Private Function BuildPresentCheckBox() As CheckBox
            Dim chk As New CheckBox()
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkPresent"
            AddHandler chk.DataBinding, AddressOf DataBindingPresentCheckBox
            Return chk
        End Function

        ''' <summary>
        ''' Sets Checked from the row's Present field, converted to a Boolean by FieldNames.getBool.
        ''' </summary>
        Public Sub DataBindingPresentCheckBox(ByVal sender As Object, ByVal e As EventArgs)
            Dim chk As CheckBox = DirectCast(sender, CheckBox)
            Dim container As IDataItemContainer = DirectCast(chk.BindingContainer, IDataItemContainer)
            chk.Checked = VelveRia.Classes.Utilities.FieldNames.getBool(MyBase.Eval("Present"))
        End Sub

        Private Sub BuildPresentTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim chk As CheckBox = BuildPresentCheckBox()
            parser.AddParsedSubObject(chk)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                "))
        End Sub

        Private Sub BuildPresentItemStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
        End Sub

        ''' <summary>
        ''' "Present" column. It has no extract method, so reading the checkbox state back has to go
        ''' through the row's controls by ID.
        ''' </summary>
        Private Function BuildPresentField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildPresentTemplate), Nothing)
            field.HeaderText = "Present"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            BuildPresentItemStyle(field.ItemStyle)
            Return field
        End Function

        Private Sub BuildSaveControlStyle(ByVal style As Style)
            style.CssClass = "button"
        End Sub

        ''' <summary>
        ''' Per-row "Save" shown as a Select command button. Clicking it raises the grid's
        ''' SelectedIndexChanging with that row's index as the new selected index.
        ''' </summary>
        Private Function BuildSaveField() As CommandField
            Dim field As New CommandField()
            field.ButtonType = ButtonType.Button
            field.SelectText = "Save"
            field.ControlStyle.CssClass = "button"
            ' Without ShowSelectButton the column would render no button, and the per-row save
            ' would have no trigger.
            field.ShowSelectButton = True
            BuildSaveControlStyle(field.ControlStyle)
            Return field
        End Function

        ''' <summary>
        ''' Column order here is the on-screen order: number, ID, name, dormitory, scholarship,
        ''' present, save.
        ''' </summary>
        Private Sub BuildAttendanceColumns(ByVal columns As DataControlFieldCollection)
            Dim rowNumberField As TemplateField = BuildRowNumberField()
            columns.Add(rowNumberField)
            Dim studentIDField As BoundField = BuildStudentIDField()
            columns.Add(studentIDField)
            Dim studentNameField As BoundField = BuildStudentNameField()
            columns.Add(studentNameField)
            Dim dormField As TemplateField = BuildDormField()
            columns.Add(dormField)
            Dim scholarshipField As TemplateField = BuildScholarshipField()
            columns.Add(scholarshipField)
            Dim presentField As TemplateField = BuildPresentField()
            columns.Add(presentField)
            Dim saveField As CommandField = BuildSaveField()
            columns.Add(saveField)
        End Sub

        ''' <summary>
        ''' Attendance grid, paged 25 rows at a time, with columns defined here rather than
        ''' generated from the data.
        ''' </summary>
        Private Function BuildControlgrdAttendance() As GridView
            Dim grid As New GridView()
            grdAttendance = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdAttendance"
            grid.AllowPaging = True
            grid.AutoGenerateColumns = False
            ' A bound of 0 makes a one-element array, so StudentID is the only data key.
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' With StudentID as the key, DataKeys(rowIndex).Value gives the student ID of any row
            ' on the current page.
            grid.DataKeyNames = keyNames
            ' 25 rows per page. For example, 60 students give pages of 25, 25 and 10.
            grid.PageSize = 25
            BuildAttendanceColumns(grid.Columns)
            ' The grid has no DataSourceID, so a page change only reaches the grid through this
            ' handler, which receives the new page index in its event args.
            AddHandler grid.PageIndexChanging, AddressOf grdAttendance_PageIndexChanging
            ' Receives the per-row Save click, with the clicked row's index in NewSelectedIndex.
            AddHandler grid.SelectedIndexChanging, AddressOf grdAttendance_SelectedIndexChanging
            Return grid
        End Function

        ''' <summary>
        ''' Select parameter for the scholarship query. It reads hdnSchoolID.Value as a string.
        ''' </summary>
        Private Function BuildScholarshipSchoolParameter() As ControlParameter
            Dim param As New ControlParameter()
            param.ControlID = "hdnSchoolID"
            ' Used in place of an empty hidden-field value, so the query still gets a school code
            ' when hdnSchoolID has not been filled.
            param.DefaultValue = "SCH01"
            param.Name = "Param1"
            param.PropertyName = "Value"
            param.Type = TypeCode.String
            Return param
        End Function

        Private Sub BuildScholarshipSelectParameters(ByVal parameters As ParameterCollection)
            Dim param As ControlParameter = BuildScholarshipSchoolParameter()
            parameters.Add(param)
        End Sub

        ''' <summary>
        ''' Scholarship source. It calls GetData on the scholarships table adapter with Param1, and
        ''' only the select method is configured.
        ''' </summary>
        Private Function BuildControlObjectDataSource2() As ObjectDataSource
            Dim source As New ObjectDataSource()
            ObjectDataSource2 = source
            source.ID = "ObjectDataSource2"
            ' The format only affects update and delete parameters. Since no update or delete
            ' method is set, it has no effect here.
            source.OldValuesParameterFormatString = "original_{0}"
            source.SelectMethod = "GetData"
            source.TypeName = "VelveRiaDataSetTableAdapters.ScholarshipsTableAdapter"
            BuildScholarshipSelectParameters(source.SelectParameters)
            Return source
        End Function

        ''' <summary>
        ''' Same school parameter as BuildScholarshipSchoolParameter, but built for the dormitory
        ''' source.
        ''' </summary>
        Private Function BuildDormitorySchoolParameter() As ControlParameter
            Dim param As New ControlParameter()
            param.ControlID = "hdnSchoolID"
            param.DefaultValue = "SCH01"
            param.Name = "Param1"
            param.PropertyName = "Value"
            param.Type = TypeCode.String
            Return param
        End Function

        Private Sub BuildDormitorySelectParameters(ByVal parameters As ParameterCollection)
            Dim param As ControlParameter = BuildDormitorySchoolParameter()
            parameters.Add(param)
        End Sub

        ''' <summary>
        ''' Dormitory source used by every row's drpDorm. It calls GetData on the dormitory table
        ''' adapter with Param1 taken from hdnSchoolID.
        ''' </summary>
        Private Function BuildControlObjectDataSource1() As ObjectDataSource
            Dim source As New ObjectDataSource()
            ObjectDataSource1 = source
            source.ID = "ObjectDataSource1"
            source.OldValuesParameterFormatString = "original_{0}"
            source.SelectMethod = "GetData"
            source.TypeName = "VelveRiaDataSetTableAdapters.DormitoryTableAdapter"
            BuildDormitorySelectParameters(source.SelectParameters)
            Return source
        End Function

        ''' <summary>
        ''' Save All starts hidden like Mark All and Unmark All, and is wired to btnSubmitAll_Click.
        ''' </summary>
        Private Function BuildControlbtnSubmitAll() As Button
            Dim btn As New Button()
            btnSubmitAll = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSubmitAll"
            btn.Text = "[ Save All ]"
            btn.CssClass = "button"
            btn.Visible = False
            AddHandler btn.Click, AddressOf btnSubmitAll_Click
            Return btn
        End Function

        ''' <summary>
        ''' Lower panel. It holds the Mark All and Unmark All buttons, the grid, both data sources
        ''' and Save All, laid out in a table.
        ''' </summary>
        Private Function BuildControlpnlAttendance() As Panel
            Dim pnl As New Panel()
            pnlAttendance = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlAttendance"
            pnl.Visible = True
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table><tr>" & vbCrLf & "<td align=""center"">" & vbCrLf & "    "))
            Dim markAllButton As Button = BuildControlbtnMarkAll()
            parser.AddParsedSubObject(markAllButton)
            parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & " <td  align=""center"">"))
            Dim unmarkAllButton As Button = BuildControlbtnUnmarkAll()
            parser.AddParsedSubObject(unmarkAllButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""2"">" & vbCrLf & "    "))
            Dim attendanceGrid As GridView = BuildControlgrdAttendance()
            parser.AddParsedSubObject(attendanceGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>" & vbCrLf & "    "))
            ' Both data sources are declared inside this panel, after the grid. The row drop-downs
            ' resolve them by ID at bind time, so their position in the markup does not matter.
            Dim scholarshipSource As ObjectDataSource = BuildControlObjectDataSource2()
            parser.AddParsedSubObject(scholarshipSource)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim dormitorySource As ObjectDataSource = BuildControlObjectDataSource1()
            parser.AddParsedSubObject(dormitorySource)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""2"">" & vbCrLf & "    "))
            Dim submitAllButton As Button = BuildControlbtnSubmitAll()
            parser.AddParsedSubObject(submitAllButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return pnl
        End Function

        ''' <summary>
        ''' Content for the master's "mainContent" placeholder: the three hidden fields first, then
        ''' the class details panel and the attendance panel inside one div.
        ''' </summary>
        Private Sub BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim studentIDField As HiddenField = BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIDField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classIDField As HiddenField = BuildControlhdnClassID()
            parser.AddParsedSubObject(classIDField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim schoolIDField As HiddenField = BuildControlhdnSchoolID()
            parser.AddParsedSubObject(schoolIDField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<div>" & vbCrLf))
            Dim classDetailsPanel As Panel = BuildControlpnlClassDetails()
            parser.AddParsedSubObject(classDetailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim attendancePanel As Panel = BuildControlpnlAttendance()
            parser.AddParsedSubObject(attendancePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets page-level options and registers the content template. The master page file must be
        ''' set here, before the master is loaded.
        ''' </summary>
        Private Sub BuildControlTree(ByVal page As myrecords_classes_autoassignclass_aspx)
            page.MasterPageFile = "~/myRecords/iRecord.master"
            page.MaintainScrollPositionOnPostBack = True
            page.Title = "Untitled Page"
            ' Culture is set up before content controls are built, so culture-dependent formatting
            ' during building uses it.
            Me.InitializeCulture()
            ' The template is only registered here; BuildControlContent1 runs later, when the
            ' master instantiates its "mainContent" placeholder.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            Dim parser As IParserAccessor = page
            ' This whitespace is the page's only direct child. All other markup lives in the
            ' content template.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Order matters: base setup first, then the string resources, then the control tree, then
        ''' the dependencies, and finally request validation.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Turns on validation of request input, so form, query and cookie values are checked
            ' as they are read.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed constant, so every instance of this page reports the same value.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 625901477
        End Function

        ''' <summary>
        ''' Passes requests straight to the base page lifecycle, which runs FrameworkInitialize and
        ''' then the events wired above.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

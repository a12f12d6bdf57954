' Builds a teacher search page inside the master page's mainContent region, with four filter text
' boxes, a gender drop-down, a Find button and a six-column results grid. FrameworkInitialize sets
' the string resource pointer, then __BuildControlTree registers __BuildControlContent1 as the
' content template, and that method calls the __BuildControl factories in markup order. Each
' factory stores its control in a code-behind field before returning it, so the code-behind and
' the rendered tree share the same instances. The shared fields hold the dependency list, which
' the first constructor call in the application domain fills and every later instance reuses. In
' the grid, two template columns add per-row data-binding handlers: one numbers the rows and one
' writes a Select link carrying the row's TeacherID.
Namespace ASP

    ''' <summary>
    ''' Teacher search page. It has filter boxes, a gender list, a Find button and a results grid.
    ''' Each row's Select link hands the TeacherID to returnLookup.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_search_aspx
        Inherits Global.myRecords_Teacher_Search

        ''' <summary>
        ''' Becomes true only after __fileDependencies is filled, so later constructors skip the
        ''' whole block.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing and is passed to SetStringResourcePointer in FrameworkInitialize, and this
        ''' page adds no resource-based literals that would read from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list from GetWrappedFileDependencies, and FrameworkInitialize adds it
        ''' to each instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' This is an instance property, so it is set on every construction, outside the
            ' one-time block.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Teacher/Search.aspx"
            ' Shared state is built once per application domain. Later instances only reuse it.
            If Not __initialized Then
                __stringResource = Nothing
                ' A change to any of these four files invalidates the built page.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/Search.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.vb"
                dependencies(3) = "~/myRecords/Teacher/Search.aspx.vb"
                ' The list is wrapped once here, then handed unchanged to
                ' AddWrappedFileDependencies on every request.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds. 30000000 is about 347 days.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTeacherID() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            ' Assigned before returning, so code-behind members reach this same box on every
            ' request.
            txtTeacherID = ctrl
            ' TemplateControl ties the box to this page, and ApplyStyleSheetSkin then applies the
            ' theme's default TextBox skin before the ID is set.
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Inside ctl00 and mainContent this ID renders as ctl00_mainContent_txtTeacherID, the
            ' client ID hard-coded in the Select link, so the two must change together.
            ctrl.ID = "txtTeacherID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Same pattern as the Staff ID box: assign the field, set TemplateControl, apply the skin,
        ''' set the ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLastName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtLastName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLastName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFirstName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtFirstName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFirstName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtOtherName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtOtherName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOtherName"
            Return ctrl
        End Function

        ''' <summary>
        ''' No Value is set, so the item's value reads as its text, "Choose". Only Female and Male
        ''' carry explicit values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Choose"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' Order sets display order. "Choose" comes first, so it is the default selection.
            Dim chooseItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(chooseItem)
            Dim femaleItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(femaleItem)
            Dim maleItem As System.Web.UI.WebControls.ListItem = __BuildControl__control5()
            __ctrl.Add(maleItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpGender() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            drpGender = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpGender"
            ' The items are added while the list is built, so they exist before view state and
            ' posted values are applied, and the posted selection can match them. With nothing
            ' picked, the selected value is "Choose".
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            ' The field is set here, so btnFind_Click on the code-behind can test it or compare it
            ' with its sender.
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ' Click goes to btnFind_Click on the code-behind.
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.DataBoundLiteralControl
            ' Two static strings wrap one bound string: the row number.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' Static string 0 is written before the bound number and static string 1 after it, and
            ' both add only line breaks and indentation.
            literal.SetStaticString(0, vbCrLf & "                                ")
            literal.SetStaticString(1, vbCrLf & "                            ")
            ' DataBinding fires for this literal once for each row as the grid binds, so each row
            ' gets its own number.
            AddHandler literal.DataBinding, AddressOf __DataBind__control9
            Return literal
        End Function

        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            ' The sender is the literal itself. Its BindingContainer is the grid row, which
            ' supplies DataItemIndex through IDataItemContainer.
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' DataItemIndex is zero-based, so the first row shows 1 and the tenth shows 10. Paging
            ' is off, so numbering runs through the whole result.
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
            ' The template calls this once per data row, so each row gets a new literal and
            ' handler rather than a shared one.
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.TemplateField
            ' This column holds only the computed row number and reads no field from the data
            ' item.
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' Nothing as the extractor gives a one-way template, so no values are read back from
            ' it.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "No."
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' The name must match a column or property of the bound data items, or binding fails
            ' when the grid tries to read it. The same holds for Surname, Firstname and OtherNames
            ' below.
            field.DataField = "TeacherID"
            field.HeaderText = "Teacher ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Surname"
            field.HeaderText = "Surname"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Firstname"
            field.HeaderText = "First Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "OtherNames"
            field.HeaderText = "Other Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As System.Web.UI.DataBoundLiteralControl
            ' Same shape as the row-number literal: static text, one bound string, static text.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' The literal client ID must match how the target box renders under ctl00 and
            ' mainContent. Renaming the box or the content region breaks the link.
            literal.SetStaticString(0, vbCrLf & "                                <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtTeacherID','")
            ' Closes the third returnLookup argument and the href attribute. The link text is
            ' "Select".
            literal.SetStaticString(1, "')"">" & vbCrLf & "                            Select</a>" & vbCrLf & "                            ")
            ' Runs once per row, so each Select link carries that row's own TeacherID.
            AddHandler literal.DataBinding, AddressOf __DataBind__control16
            Return literal
        End Function

        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Eval reads TeacherID from the current row's data item. A Nothing or DBNull value
            ' converts to an empty string, giving
            ' returnLookup('aspnetForm','ctl00_mainContent_txtTeacherID',''). An ID such as T042
            ' passes through all three encodings unchanged.
            Dim teacherID As String = System.Convert.ToString(MyBase.Eval("TeacherID"), System.Globalization.CultureInfo.CurrentCulture)
            ' Encodings apply innermost first, matching the order the browser undoes them:
            ' attribute, then URL, then JavaScript string. Example: A"1 becomes A\"1, then
            ' A%5C%221, which the attribute encoding leaves unchanged.
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlAttributeEncode(System.Uri.EscapeDataString(System.Web.HttpUtility.JavaScriptStringEncode(teacherID))))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As System.Web.UI.Control)
            ' One literal is built per row, the same as the row-number column.
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control16()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.TemplateField
            ' The template is one-way, like the number column. The header "Demography" labels the
            ' column that holds the Select link.
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "Demography"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            ' The order of the Add calls sets the left-to-right column order: No., Teacher ID,
            ' Surname, First Name, Other Name, then the Select link.
            Dim numberField As System.Web.UI.WebControls.TemplateField = __BuildControl__control7()
            __ctrl.Add(numberField)
            Dim teacherIDField As System.Web.UI.WebControls.BoundField = __BuildControl__control10()
            __ctrl.Add(teacherIDField)
            Dim surnameField As System.Web.UI.WebControls.BoundField = __BuildControl__control11()
            __ctrl.Add(surnameField)
            Dim firstNameField As System.Web.UI.WebControls.BoundField = __BuildControl__control12()
            __ctrl.Add(firstNameField)
            Dim otherNameField As System.Web.UI.WebControls.BoundField = __BuildControl__control13()
            __ctrl.Add(otherNameField)
            Dim selectField As System.Web.UI.WebControls.TemplateField = __BuildControl__control14()
            __ctrl.Add(selectField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdTeachers() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            ' The field is set here, so the code-behind can set the data source and call DataBind
            ' on this same grid.
            grdTeachers = ctrl
            ctrl.TemplateControl = Me
            ' SkinID must be set before ApplyStyleSheetSkin, or the gvData skin is not picked up.
            ctrl.SkinID = "gvData"
            ctrl.ApplyStyleSheetSkin(Me)
            ' The grid's own client ID is built from this ID under the same ctl00 and mainContent
            ' naming containers.
            ctrl.ID = "grdTeachers"
            ' Only the columns listed in __BuildControl__control6 render.
            ctrl.AutoGenerateColumns = False
            ' Every matching teacher renders on one page.
            ctrl.AllowPaging = False
            ' With a single key name, each entry of DataKeys holds only that row's TeacherID as
            ' its Value.
            Dim keyNames(0) As String
            keyNames(0) = "TeacherID"
            ' The TeacherID of each row is kept in DataKeys for server-side lookup.
            ctrl.DataKeyNames = keyNames
            ' Columns are filled before the grid is returned, so all six exist before any binding
            ' or view-state load.
            __BuildControl__control6(ctrl.Columns)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The path is relative to ~/myRecords/Teacher/, so it resolves to
            ' ~/Scripts/Scripts.js. Moving the page changes where it points.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Staff ID:</td>" & vbCrLf & "            <td>"))
            ' Each factory is called at its place in the markup, so the order of controls in the
            ' content region matches the rendered layout.
            Dim teacherIDBox As System.Web.UI.WebControls.TextBox = __BuildControltxtTeacherID()
            parser.AddParsedSubObject(teacherIDBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Surname:</td>" & vbCrLf & "            <td>"))
            Dim lastNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtLastName()
            parser.AddParsedSubObject(lastNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>First Name:</td>" & vbCrLf & "            <td>"))
            Dim firstNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtFirstName()
            parser.AddParsedSubObject(firstNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Other Name:</td>" & vbCrLf & "            <td>"))
            Dim otherNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtOtherName()
            parser.AddParsedSubObject(otherNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Gender:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim genderList As System.Web.UI.WebControls.DropDownList = __BuildControldrpGender()
            parser.AddParsedSubObject(genderList)
            ' Static markup closes the gender row and opens the centred cell that holds the Find
            ' button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' Closes the filter table and adds spacing before the results grid.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">&nbsp;&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    "))
            Dim teachersGrid As System.Web.UI.WebControls.GridView = __BuildControlgrdTeachers()
            ' The grid is added last, after the table and line breaks, so results render below the
            ' filters.
            parser.AddParsedSubObject(teachersGrid)
            ' Trailing line break, the last child of the content region.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_search_aspx)
            ' This runs during FrameworkInitialize, before PreInit, the last point where ASP.NET
            ' accepts a master page assignment.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "myRecords: Search Teacher"
            ' Any culture this page sets in InitializeCulture is in place before the content
            ' controls are built. The row-number binding formats with CurrentCulture.
            Me.InitializeCulture()
            ' "mainContent" must match the master's ContentPlaceHolder ID. It also forms part of
            ' the client ID used in the Select link.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace sits outside the Content region, and it is the page's only direct
            ' child here.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base page initializes first, so its setup is in place before the tree is built.
            MyBase.FrameworkInitialize()
            ' Set before the tree is built, as on other pages, so resource-based literals can read
            ' from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' This only registers the content template. The master page creates the controls
            ' inside mainContent later, when it builds its own tree.
            __BuildControlTree(Me)
            ' Adds the shared list to this instance, so an edit to any listed file invalidates the
            ' built page.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for the filter values posted to this page.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed per-type value that ties posted view state to this page type.
            Return 865612494
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request to the base page, which runs the page life cycle, including
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

' Builds the student search page: four text boxes, a sex drop-down and a Find button above a paged
' grid of students, all inside the master page's mainContent placeholder. FrameworkInitialize
' registers BuildMainContent as the content template. When that template runs, each Build method
' creates one control, stores it in the matching base-class field and wires its event, while
' BuildStudentColumns lays out the grid. The Find click goes to btnFind_Click and grid paging to
' grdStudents_PageIndexChanging, both in the base class. Each grid row ends in a Select link that
' passes the row's StudentID and the client ID of the txtStudentID box to the script function
' returnLookup.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_search_aspx
        Inherits myTeacher_Classes_Search

        ''' <summary>
        ''' Guards the one-time setup in the constructor. It is shared by all instances of the page.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/Search.aspx"
            If Not initialized Then
                stringResource = Nothing
                ' Dim dependencies(3) sets the upper bound to 3, which gives four entries.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/Search.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/Search.aspx.cs"
                ' Built once and added to each instance in FrameworkInitialize, so editing any of
                ' the four files invalidates the cached page.
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' This is outside the one-time block, so every construction sets this timeout in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildTxtStudentID() As TextBox
            Dim ctrl As New TextBox()
            ' The field is set at creation, so code-behind can read the typed ID after postback.
            ' The Select link's script call also targets this control's client ID.
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before the ID and other properties are set, so
            ' anything set explicitly afterwards overrides the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtLastName() As TextBox
            Dim ctrl As New TextBox()
            txtLastName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLastName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtFirstName() As TextBox
            Dim ctrl As New TextBox()
            txtFirstName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFirstName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTxtOtherName() As TextBox
            Dim ctrl As New TextBox()
            txtOtherName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOtherName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildChooseItem() As ListItem
            Dim item As New ListItem()
            ' No Value is set, so ListItem.Value falls back to the text. An untouched list
            ' therefore reports the value "Choose", not an empty string.
            item.Text = "Choose"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFemaleItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildMaleItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSexItems(ByVal items As ListItemCollection)
            Dim chooseItem As ListItem = BuildChooseItem()
            items.Add(chooseItem)
            Dim femaleItem As ListItem = BuildFemaleItem()
            items.Add(femaleItem)
            Dim maleItem As ListItem = BuildMaleItem()
            items.Add(maleItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDopSex() As DropDownList
            Dim ctrl As New DropDownList()
            dopSex = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSex"
            BuildSexItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBtnFind() As Button
            Dim ctrl As New Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ' The handler is declared in the base class, so renaming it there breaks this wiring.
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
            ' Renders static 0, the bound row number, then static 1, which puts the number between
            ' whitespace in the cell.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                ")
            literal.SetStaticString(1, vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf BindRowNumber
            Return literal
        End Function

        Public Sub BindRowNumber(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex is zero-based over all bound rows. With the default page size of 10,
            ' the third row on page 2 has index 12 and shows 13.
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildRowNumberTemplate(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = BuildRowNumberLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method makes this column display-only for binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRowNumberTemplate), Nothing)
            field.HeaderText = "No."
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStudentIDField() As BoundField
            Dim field As New BoundField()
            ' The bound data needs StudentID, Surname, FirstName and OtherName fields for these
            ' four columns.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildSurnameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "Surname"
            field.HeaderText = "Surname"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildFirstNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "FirstName"
            field.HeaderText = "First Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildOtherNameField() As BoundField
            Dim field As New BoundField()
            field.DataField = "OtherName"
            field.HeaderText = "Other Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildSelectLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' The two static strings wrap the bound slot to form the link. For a StudentID of S001
            ' it renders
            ' javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','S001'). The
            ' form name and client ID are written out literally, so they match only while the page
            ' stays under this master's mainContent placeholder and the text box keeps its ID.
            literal.SetStaticString(0, vbCrLf & "                                <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','")
            literal.SetStaticString(1, "')"">" & vbCrLf & "                            Select</a>" & vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf BindSelectLink
            Return literal
        End Function

        Public Sub BindSelectLink(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads StudentID from the data item currently being bound, which is this row's
            ' item during grid binding, and fills the slot between the quotes.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("StudentID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildSelectTemplate(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = BuildSelectLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDemographyField() As TemplateField
            Dim field As New TemplateField()
            ' The Demography column holds only the Select link built above.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildSelectTemplate), Nothing)
            field.HeaderText = "Demography"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildStudentColumns(ByVal columns As DataControlFieldCollection)
            ' Display order is row number, ID, surname, first name, other name, then the Select
            ' link.
            Dim rowNumberField As TemplateField = BuildRowNumberField()
            columns.Add(rowNumberField)
            Dim studentIDField As BoundField = BuildStudentIDField()
            columns.Add(studentIDField)
            Dim surnameField As BoundField = BuildSurnameField()
            columns.Add(surnameField)
            Dim firstNameField As BoundField = BuildFirstNameField()
            columns.Add(firstNameField)
            Dim otherNameField As BoundField = BuildOtherNameField()
            columns.Add(otherNameField)
            Dim demographyField As TemplateField = BuildDemographyField()
            columns.Add(demographyField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildGrdStudents() As GridView
            Dim ctrl As New GridView()
            grdStudents = ctrl
            ctrl.TemplateControl = Me
            ' SkinID has to be set before ApplyStyleSheetSkin, because the skin lookup uses it.
            ' Setting it afterwards would leave the gvData skin unapplied.
            ctrl.SkinID = "gvData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdStudents"
            ctrl.AutoGenerateColumns = False
            ' No PageSize is set, so the GridView default of 10 rows per page applies. For
            ' example, 57 results make 6 pages.
            ctrl.AllowPaging = True
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' Every bound item must carry StudentID, because the grid stores it as each row's
            ' DataKeys value.
            ctrl.DataKeyNames = keyNames
            BuildStudentColumns(ctrl.Columns)
            ' With paging on and no data source control, the grid throws if PageIndexChanging is
            ' unhandled, so this handler must stay attached.
            AddHandler ctrl.PageIndexChanging, AddressOf grdStudents_PageIndexChanging
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' The script path climbs two folders, from myTeacher/Classes up to the site root, to
            ' reach the Scripts folder.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Student ID:</td>" & vbCrLf & "            <td>"))
            Dim studentIDBox As TextBox = BuildTxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Surname:</td>" & vbCrLf & "            <td>"))
            Dim lastNameBox As TextBox = BuildTxtLastName()
            parser.AddParsedSubObject(lastNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>First Name:</td>" & vbCrLf & "            <td>"))
            Dim firstNameBox As TextBox = BuildTxtFirstName()
            parser.AddParsedSubObject(firstNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Other Name:</td>" & vbCrLf & "            <td>"))
            Dim otherNameBox As TextBox = BuildTxtOtherName()
            parser.AddParsedSubObject(otherNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Sex:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim sexList As DropDownList = BuildDopSex()
            parser.AddParsedSubObject(sexList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim findButton As Button = BuildBtnFind()
            parser.AddParsedSubObject(findButton)
            ' The criteria table closes before the grid, so results always render below the search
            ' form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">&nbsp;&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    "))
            Dim studentsGrid As GridView = BuildGrdStudents()
            parser.AddParsedSubObject(studentsGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal target As myteacher_classes_search_aspx)
            target.MasterPageFile = "~/myTeacher/iTeacher.master"
            ' This page title replaces the master's default head title.
            target.Title = "myRecords: Search Student"
            Me.InitializeCulture()
            ' The key mainContent must match the placeholder ID the master uses when it looks up
            ' ContentTemplates.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = target
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Marks the request collections for validation, so the typed search values are checked
            ' when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 865612494
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

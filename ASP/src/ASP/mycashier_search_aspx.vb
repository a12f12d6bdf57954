' Defines the page class for the cashier's student search screen, which builds its form and
' results grid in code instead of parsing markup at run time. The constructor fills shared
' resource and file-dependency state once, and FrameworkInitialize reads that state before it
' builds the control tree. The tree has a criteria table (four text boxes, a sex drop-down and a
' Find button) and a paged GridView. Each row of the grid shows a running number and a Select link
' that carries the row's StudentID. Event handlers named here, such as btnFind_Click and
' grd_OnRow, belong to the inherited myCashier_Search class.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mycashier_search_aspx
        Inherits myCashier_Search
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared fields are set by the first instance in the application domain; every later
        ''' instance skips setup and reuses them in FrameworkInitialize.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            ' Set before the shared setup on each construction, since it identifies this page
            ' instance and is not shared.
            MyBase.AppRelativeVirtualPath = "~/myCashier/Search.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' VB array bounds are upper bounds, so (3) gives four slots, indices 0 to 3, one
                ' for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myCashier/Search.aspx"
                dependencies(1) = "~/myCashier/iCash.master"
                dependencies(2) = "~/myCashier/iCash.master.vb"
                dependencies(3) = "~/myCashier/Search.aspx.vb"
                ' The page, its master and both code files are tracked, so a change to any of the
                ' four paths invalidates the page.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 lets a request run about 347 days before
            ' the runtime aborts it; unlike the shared setup, it is applied on every construction.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtStudentID() As TextBox
            Dim box As New TextBox()
            ' The base class field is assigned before the ID and skin are set, so handlers in
            ' myCashier_Search reach this same instance.
            txtStudentID = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtStudentID"
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtLastName() As TextBox
            Dim box As New TextBox()
            txtLastName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtLastName"
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtFirstName() As TextBox
            Dim box As New TextBox()
            txtFirstName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtFirstName"
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtOtherName() As TextBox
            Dim box As New TextBox()
            txtOtherName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtOtherName"
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            ' No Value is set, so ListItem.Value falls back to the Text and a selection here
            ' submits "Choose" rather than an empty string.
            item.Text = "Choose"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' Items are added in display order; "Choose" comes first, so it is the default
            ' selection when the list first renders.
            Dim chooseItem As ListItem = __BuildControl__control3()
            __ctrl.Add(chooseItem)
            Dim femaleItem As ListItem = __BuildControl__control4()
            __ctrl.Add(femaleItem)
            Dim maleItem As ListItem = __BuildControl__control5()
            __ctrl.Add(maleItem)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControldopSex() As DropDownList
            Dim list As New DropDownList()
            dopSex = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopSex"
            ' Items are filled after the skin and ID are applied, directly into the list's own
            ' collection.
            __BuildControl__control2(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnFind() As Button
            Dim btn As New Button()
            btnFind = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnFind"
            btn.Text = "Find"
            ' The Click handler is wired each time the tree is built, so it is present on
            ' postbacks when the event is raised.
            AddHandler btn.Click, AddressOf Me.btnFind_Click
            Return btn
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot render as static 0, bound 0, static 1, so
            ' the row number sits between the two whitespace runs.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                ")
            literal.SetStaticString(1, vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control9
            Return literal
        End Function

        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts across the whole data source, not the current page, so with
            ' PageSize 30 the first row of page index 1 has index 30 and shows "31".
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            ' Each grid row calls __BuildControl__control8 to build a fresh literal inside that
            ' row, which then binds against the row as its container.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "No."
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            field.DataField = "Surname"
            field.HeaderText = "Surname"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "FirstName"
            field.HeaderText = "First Name"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            field.DataField = "OtherName"
            field.HeaderText = "Other Name"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' The form name and client ID are fixed strings; they match the txtStudentID text box
            ' only while it keeps its ID and sits in the master's mainContent placeholder under
            ' the ctl00 prefix.
            literal.SetStaticString(0, vbCrLf & "                                <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','")
            literal.SetStaticString(1, "')"">" & vbCrLf & "                            Select</a>" & vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control16
            Return literal
        End Function

        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads StudentID from the data item currently being bound, so the link's
            ' argument comes from that row, placed between the two static halves of the anchor.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("StudentID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control16()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "Demography"
            Return field
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As DataControlFieldCollection)
            ' Fields are added in column order: number, the four bound columns, then the Select
            ' link column.
            Dim numberField As TemplateField = __BuildControl__control7()
            __ctrl.Add(numberField)
            Dim studentIDField As BoundField = __BuildControl__control10()
            __ctrl.Add(studentIDField)
            Dim surnameField As BoundField = __BuildControl__control11()
            __ctrl.Add(surnameField)
            Dim firstNameField As BoundField = __BuildControl__control12()
            __ctrl.Add(firstNameField)
            Dim otherNameField As BoundField = __BuildControl__control13()
            __ctrl.Add(otherNameField)
            Dim demographyField As TemplateField = __BuildControl__control14()
            __ctrl.Add(demographyField)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlgrdStudents() As GridView
            Dim grid As New GridView()
            grdStudents = grid
            grid.TemplateControl = Me
            ' SkinID has to be set before ApplyStyleSheetSkin, or the named "gvData" skin would
            ' not be used and only the default GridView skin would apply.
            grid.SkinID = "gvData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdStudents"
            ' With auto-generation off, the six fields added through __BuildControl__control6 are
            ' the only columns shown.
            grid.AutoGenerateColumns = False
            grid.AllowPaging = True
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' DataKeyNames makes each row keep its StudentID in the grid's DataKeys, independent
            ' of which columns are visible.
            grid.DataKeyNames = keyNames
            ' Paging is on with 30 rows per page; changing page raises PageIndexChanging, which is
            ' handled by the base class method wired below.
            grid.PageSize = 30
            __BuildControl__control6(grid.Columns)
            AddHandler grid.RowCreated, AddressOf Me.grd_OnRow
            AddHandler grid.PageIndexChanging, AddressOf Me.grdStudents_PageIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The literal strings and controls are added in sequence, and that sequence is the
            ' render order, so the text boxes fall inside the open table cells of the surrounding
            ' literals.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Student ID:</td>" & vbCrLf & "            <td>"))
            Dim studentIDBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Surname:</td>" & vbCrLf & "            <td>"))
            Dim lastNameBox As TextBox = __BuildControltxtLastName()
            parser.AddParsedSubObject(lastNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>First Name:</td>" & vbCrLf & "            <td>"))
            Dim firstNameBox As TextBox = __BuildControltxtFirstName()
            parser.AddParsedSubObject(firstNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Other Name:</td>" & vbCrLf & "            <td>"))
            Dim otherNameBox As TextBox = __BuildControltxtOtherName()
            parser.AddParsedSubObject(otherNameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Sex:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim sexList As DropDownList = __BuildControldopSex()
            parser.AddParsedSubObject(sexList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' The Find button is added before the grid, so its row closes the criteria table and
            ' the results grid renders below it after two line breaks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">&nbsp;&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    "))
            Dim studentsGrid As GridView = __BuildControlgrdStudents()
            parser.AddParsedSubObject(studentsGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mycashier_search_aspx)
            ' The master page is assigned during tree building, which runs before PreInit, the
            ' last point at which a page may still change its master.
            __ctrl.MasterPageFile = "~/myCashier/iCash.master"
            __ctrl.Title = "myRecords: Search Student"
            Me.InitializeCulture()
            ' The name "mainContent" has to match the ContentPlaceHolder ID in iCash.master, whose
            ' code-behind declares a mainContent field; the template is only instantiated when the
            ' master builds that placeholder.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Relies on __stringResource already being set by the constructor's shared setup,
            ' which comes before this call for every instance.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' Builds the whole tree before the dependencies are registered and input validation is
            ' requested, so the controls exist for the page life cycle that follows.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request's form, query string and cookie collections for validation, so a
            ' suspicious value raises an exception when those collections are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 865612494
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

' Builds the server control tree for the student search page at ~/myHead/Search.aspx, which
' renders inside the "mainContent" region of the iHead master page. FrameworkInitialize drives
' construction: BuildControlTree sets the master and title and registers BuildMainContent, which
' lays out four text boxes, a sex drop-down, a Find button and a paged student grid between fixed
' HTML fragments. Each Build function creates one control, stores it in the matching page field
' and hands it back to its parent builder. The grid's two template columns get their text at
' data-binding time through BindRowNumber and BindSelectLink. A shared flag lets the file
' dependency list be wrapped while the flag is still False and reused by later instances.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
Public Class myhead_search_aspx
    Inherits Global.myHead_Search

    ''' <summary>
    ''' Shared across all instances of the page, so it stays set once the constructor has filled
    ''' fileDependencies.
    ''' </summary>
    Private Shared initialized As Boolean
    ''' <summary>
    ''' Wrapped dependency list built in the constructor and attached to each instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared fileDependencies As Object

    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myHead/Search.aspx"
        ' The four paths cover the page, the master page and their code files, so a change to any
        ' of them counts as a change to this page.
        If Not initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/myHead/Search.aspx"
            dependencies(1) = "~/myHead/iHead.master"
            dependencies(2) = "~/myHead/iHead.master.cs"
            dependencies(3) = "~/myHead/Search.aspx.cs"
            fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
        ' ScriptTimeout is in seconds, so 30,000,000 allows a request roughly 347 days to run.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Assigning the new box to txtStudentID before returning means the page field and the control
    ''' placed in the tree are the same instance; the other control builders follow the same
    ''' pattern.
    ''' </summary>
    Private Function BuildTxtStudentID() As TextBox
        Dim box As New TextBox()
        txtStudentID = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtStudentID"
        Return box
    End Function

    Private Function BuildTxtLastName() As TextBox
        Dim box As New TextBox()
        txtLastName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtLastName"
        Return box
    End Function

    Private Function BuildTxtFirstName() As TextBox
        Dim box As New TextBox()
        txtFirstName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtFirstName"
        Return box
    End Function

    Private Function BuildTxtOtherName() As TextBox
        Dim box As New TextBox()
        txtOtherName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtOtherName"
        Return box
    End Function

    ''' <summary>
    ''' No Value is set, so the item's value falls back to its text and a form left on this entry
    ''' posts "Choose".
    ''' </summary>
    Private Function BuildChooseItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Choose"
        Return item
    End Function

    Private Function BuildFemaleItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Female"
        item.Value = "Female"
        Return item
    End Function

    Private Function BuildMaleItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Male"
        item.Value = "Male"
        Return item
    End Function

    ''' <summary>
    ''' Items are added in display order, so "Choose" is the first entry and is selected by default.
    ''' </summary>
    Private Sub BuildSexItems(ByVal items As ListItemCollection)
        Dim chooseItem As ListItem = BuildChooseItem()
        items.Add(chooseItem)
        Dim femaleItem As ListItem = BuildFemaleItem()
        items.Add(femaleItem)
        Dim maleItem As ListItem = BuildMaleItem()
        items.Add(maleItem)
    End Sub

    Private Function BuildDopSex() As DropDownList
        Dim list As New DropDownList()
        dopSex = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopSex"
        BuildSexItems(list.Items)
        Return list
    End Function

    Private Function BuildBtnFind() As Button
        Dim button As New Button()
        btnFind = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnFind"
        button.Text = "Find"
        AddHandler button.Click, AddressOf btnFind_Click
        Return button
    End Function

    Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
        ' Two static strings and one bound slot render as static 0, bound 0, static 1, so the row
        ' number lands between the two whitespace runs.
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                                ")
        literal.SetStaticString(1, vbCrLf & "                            ")
        AddHandler literal.DataBinding, AddressOf BindRowNumber
        Return literal
    End Function

    Public Sub BindRowNumber(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
        ' DataItemIndex is zero-based, hence the + 1; with PageSize 50, the first row of the
        ' second page has index 50 and shows 51.
        literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    Private Sub BuildRowNumberTemplate(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = BuildRowNumberLiteral()
        ' Adding the literal through IParserAccessor places it inside the cell's container created
        ' for each row.
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    Private Function BuildRowNumberField() As TemplateField
        Dim field As New TemplateField()
        ' Each grid row runs BuildRowNumberTemplate to get its own literal and DataBinding
        ' handler.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(AddressOf BuildRowNumberTemplate, Nothing)
        field.HeaderText = "No."
        Return field
    End Function

    Private Function BuildStudentIDField() As BoundField
        Dim field As New BoundField()
        field.DataField = "StudentID"
        field.HeaderText = "Student ID"
        Return field
    End Function

    Private Function BuildSurnameField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Surname"
        field.HeaderText = "Surname"
        Return field
    End Function

    Private Function BuildFirstNameField() As BoundField
        Dim field As New BoundField()
        field.DataField = "FirstName"
        field.HeaderText = "First Name"
        Return field
    End Function

    Private Function BuildOtherNameField() As BoundField
        Dim field As New BoundField()
        field.DataField = "OtherName"
        field.HeaderText = "Other Name"
        Return field
    End Function

    Private Function BuildSelectLiteral() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        ' The hard-coded element id must match the client id that txtStudentID gets inside the
        ' master's mainContent region; renaming the box or the region breaks the link.
        literal.SetStaticString(0, vbCrLf & "                                <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','")
        ' Together with static 0 and the bound StudentID, this produces a link calling
        ' returnLookup with the form name, the text box id and the row's StudentID, labelled
        ' Select.
        literal.SetStaticString(1, "')"">" & vbCrLf & "                            Select</a>" & vbCrLf & "                            ")
        AddHandler literal.DataBinding, AddressOf BindSelectLink
        Return literal
    End Function

    Public Sub BindSelectLink(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
        ' The bound value is the only dynamic piece and fills the third argument of returnLookup;
        ' for StudentID 1024 the argument becomes '1024'.
        literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("StudentID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    Private Sub BuildSelectTemplate(ByVal container As Control)
        Dim literal As DataBoundLiteralControl = BuildSelectLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal)
    End Sub

    Private Function BuildSelectField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(AddressOf BuildSelectTemplate, Nothing)
        field.HeaderText = "Demography"
        Return field
    End Function

    ''' <summary>
    ''' Column order here is the grid's left-to-right order: number, ID, surname, first name, other
    ''' name, select link.
    ''' </summary>
    Private Sub BuildStudentColumns(ByVal columns As DataControlFieldCollection)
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
        Dim selectField As TemplateField = BuildSelectField()
        columns.Add(selectField)
    End Sub

    Private Function BuildGrdStudents() As GridView
        Dim grid As New GridView()
        grdStudents = grid
        grid.TemplateControl = Me
        ' SkinID is set before ApplyStyleSheetSkin so the "gvData" skin is the one applied.
        grid.SkinID = "gvData"
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdStudents"
        ' With automatic columns off, only the six fields from BuildStudentColumns are shown,
        ' whatever else the data source holds.
        grid.AutoGenerateColumns = False
        grid.AllowPaging = True
        Dim keyNames(0) As String
        keyNames(0) = "StudentID"
        ' Registering StudentID as the key keeps each row's StudentID in the grid's DataKeys,
        ' separate from the visible cells.
        grid.DataKeyNames = keyNames
        grid.PageSize = 50
        BuildStudentColumns(grid.Columns)
        AddHandler grid.PageIndexChanging, AddressOf grdStudents_PageIndexChanging
        Return grid
    End Function

    ''' <summary>
    ''' Each control is wrapped by literal fragments that open and close its table cell, so controls
    ''' and fragments must stay in this order for the markup to stay valid.
    ''' </summary>
    Private Sub BuildMainContent(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' The script include comes first in the content, ahead of the grid links that call
        ' returnLookup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Student ID:</td>" & vbCrLf & "            <td>"))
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
        ' After this table fragment, the grid is the last control before the closing line break.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""3"">&nbsp;&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br /><br />" & vbCrLf & "    "))
        Dim studentsGrid As GridView = BuildGrdStudents()
        parser.AddParsedSubObject(studentsGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    Private Sub BuildControlTree(ByVal page As myhead_search_aspx)
        ' The master page is set here, during FrameworkInitialize, before the page's PreInit
        ' stage.
        page.MasterPageFile = "~/myHead/iHead.master"
        page.Title = "myRecords: Search Student"
        Me.InitializeCulture()
        ' The key "mainContent" must match a ContentPlaceHolder ID in the master; BuildMainContent
        ' runs when the master instantiates that region.
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(AddressOf BuildMainContent))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        BuildControlTree(Me)
        ' Adding the dependencies after the tree is built uses the list the constructor prepared,
        ' so the constructor must have run first.
        MyBase.AddWrappedFileDependencies(fileDependencies)
        ' ValidateInput marks the request collections so request validation applies when they are
        ' read later in the request.
        MyBase.Request.ValidateInput()
    End Sub

    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value returned for this page type, the same for every instance.
        Return 865612494
    End Function

    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Builds the SetFees page's whole control tree in code, as a subclass of myFinance_Setups_SetFees,
' filling that class's control fields and wiring their events to its handlers. The first
' constructor call loads a string resource and a dependency list into shared fields that every
' later instance reuses. FrameworkInitialize points the page at that resource and then calls
' BuildControlTree, which registers BuildControlContent1 as the template for the master page's
' mainContent region. That method creates each control with a dedicated helper and appends it,
' between literal HTML fragments, in the order it renders. Two validation groups split the form:
' ListValidator covers the fee item, amount and first Add button, and Validator covers the term,
' class and second Add button.
Option Strict On
Option Explicit On

Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<CompilerGlobalScope()>
Public Class myfinance_setups_setfees_aspx
    Inherits myFinance_Setups_SetFees

    ''' <summary>
    ''' Shared by all instances; it turns true once the first constructor has filled the two fields
    ''' below, so later requests skip that work.
    ''' </summary>
    Private Shared initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource, read once and handed to SetStringResourcePointer in
    ''' FrameworkInitialize so resource-based literals can be cut from it.
    ''' </summary>
    Private Shared stringResource As Object
    ''' <summary>
    ''' Wrapped list of the four files this page depends on, registered with
    ''' AddWrappedFileDependencies on every FrameworkInitialize.
    ''' </summary>
    Private Shared fileDependencies As Object

    ''' <summary>
    ''' Sets the page's virtual path on every instance, but loads the shared resource and dependency
    ''' list only on the first call.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        AppRelativeVirtualPath = "~/myFinance/Setups/SetFees.aspx"
        If Not initialized Then
            stringResource = ReadStringResource()
            ' VB array bounds are upper indexes, so dependencies(3) gives four slots (0 to 3): the
            ' page, the master page, and each one's code file.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Setups/SetFees.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.vb"
            dependencies(3) = "~/myFinance/Setups/SetFees.aspx.vb"
            ' initialized is set only after both shared fields hold their values, so any instance
            ' that sees it true finds them ready.
            fileDependencies = GetWrappedFileDependencies(dependencies)
            initialized = True
        End If
        ' Sits outside the If block, so every instance sets this timeout (in seconds) on its own
        ' request.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Creates the hidden field and stores it in hdnID first, so page code can reach the control
    ''' through that field, and a value written to it on one request posts back on the next.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlHdnID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Every control helper follows this pattern: assign the page field, set TemplateControl to the
    ''' page, apply the theme skin, then set properties; because the skin is applied first, the
    ''' explicit settings after it win over skin values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlLbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Set Fees for Classes"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLblInform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLblAInfo() As Label
        Dim ctrl As New Label()
        lblAInfo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAInfo"
        ctrl.Text = "Fees Items"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLbClassCat() As Label
        Dim ctrl As New Label()
        lbClassCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbClassCat"
        ctrl.Text = "Item:"
        Return ctrl
    End Function

    ''' <summary>
    ''' The blank entry has value "", which is also a RequiredFieldValidator's default InitialValue,
    ''' so leaving "-" selected fails RequiredFieldValidator2.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildFeesItemBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildFeesItemItems(ByVal items As ListItemCollection)
        Dim blankItem As ListItem = BuildFeesItemBlankItem()
        items.Add(blankItem)
    End Sub

    ''' <summary>
    ''' Fee item picker bound by name and FeesItemID; it does not post back on change, so its choice
    ''' is only read when a button posts the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlDopFeesItem() As DropDownList
        Dim ctrl As New DropDownList()
        dopFeesItem = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopFeesItem"
        ' AppendDataBoundItems keeps the "-" entry added below when data is bound: binding three
        ' fee items yields four entries with "-" first, and without this flag binding would
        ' replace it.
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "ItemName"
        ctrl.DataValueField = "FeesItemID"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        ctrl.AutoPostBack = False
        BuildFeesItemItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Required check on the fee item list, in group ListValidator, so only btnAdd (same group)
    ''' triggers it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "dopFeesItem"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "ListValidator"
        ' The "*" child becomes the validator's visible text at its position, while ErrorMessage
        ' is the text a validation summary would show.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel2() As Label
        Dim ctrl As New Label()
        Label2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Amount:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Amount entry box, checked by both RangeValidator1 and RequiredFieldValidator5.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlTxtAmount() As TextBox
        Dim ctrl As New TextBox()
        txtAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAmount"
        ctrl.Width = New Unit(81.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Compares txtAmount as a Double in the inclusive range 0 to 100000: "250.5" passes, "-5" and
    ''' "100000.01" fail, and non-numeric text fails the type conversion.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlRangeValidator1() As RangeValidator
        Dim ctrl As New RangeValidator()
        RangeValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RangeValidator1"
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.ControlToValidate = "txtAmount"
        ctrl.MaximumValue = "100000"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Double
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' A RangeValidator passes empty input, so this second check on txtAmount is what rejects a
    ''' blank amount.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlRequiredFieldValidator5() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator5"
        ctrl.ControlToValidate = "txtAmount"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel4() As Label
        Dim ctrl As New Label()
        Label4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label4"
        ctrl.Text = "Total Amount:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts as "0" in bold.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlLblTotalAmount() As Label
        Dim ctrl As New Label()
        lblTotalAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTotalAmount"
        ctrl.Text = "0"
        ctrl.Font.Bold = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Validates only the ListValidator group before raising btnAdd_Click, so a blank term or class
    ''' does not block adding a fee item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlBtnAdd() As Button
        Dim ctrl As New Button()
        btnAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdd"
        ctrl.Text = "Add to list"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "ListValidator"
        AddHandler ctrl.Click, AddressOf btnAdd_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildListItemNameField() As BoundField
        Dim field As New BoundField()
        field.DataField = "ItemName"
        field.HeaderText = "Item Name"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildListAmountField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Amount"
        Return field
    End Function

    ''' <summary>
    ''' Each row's edit link carries CommandName "Edit", which the GridView turns into its
    ''' RowEditing event instead of a plain click.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildListEditButton() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnEdit"
        ctrl.CommandName = "Edit"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Instantiated once per data row; the ID lbtnEdit repeats across rows but stays unique because
    ''' each GridViewRow is its own naming container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildListEditTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim editButton As LinkButton = BuildListEditButton()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    ''' <summary>
    ''' Wraps BuildListEditTemplate as a bindable item template; the second argument passes no
    ''' extraction method, so the template has no two-way bound values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildListEditField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildListEditTemplate), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    ''' <summary>
    ''' Delete link for a fee row; CommandName "Delete" raises the grid's RowDeleting event.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildListDeleteButton() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' The browser confirm returns false on Cancel, and returning false from the click script
        ' stops the postback, so no RowDeleting fires.
        ctrl.OnClientClick = "return confirm('Sure you want to remove this from the list?')"
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildListDeleteTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = BuildListDeleteButton()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildListDeleteField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildListDeleteTemplate), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' Column order here is display order: Item Name, Amount, Edit, Delete.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildListColumns(ByVal columns As DataControlFieldCollection)
        Dim itemNameField As BoundField = BuildListItemNameField()
        columns.Add(itemNameField)
        Dim amountField As BoundField = BuildListAmountField()
        columns.Add(amountField)
        Dim editField As TemplateField = BuildListEditField()
        columns.Add(editField)
        Dim deleteField As TemplateField = BuildListDeleteField()
        columns.Add(deleteField)
    End Sub

    ''' <summary>
    ''' Grid of fee items added so far; with AutoGenerateColumns off it shows only the four columns
    ''' from BuildListColumns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlGrdList() As GridView
        Dim ctrl As New GridView()
        grd_list = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd_list"
        ctrl.AutoGenerateColumns = False
        ' Two keys, so each row's DataKey holds FeesItemID and Amount for the row handlers to read
        ' without hidden columns.
        Dim keys(1) As String
        keys(0) = "FeesItemID"
        keys(1) = "Amount"
        ctrl.DataKeyNames = keys
        ' Five rows per page: with 12 fee items the grid shows pages of 5, 5 and 2.
        ctrl.AllowPaging = True
        ctrl.PageSize = 5
        BuildListColumns(ctrl.Columns)
        ' Both grids share grd_OnRow for RowCreated, so that handler runs for every row each grid
        ' creates.
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        ' These handlers are required: a GridView with no data source control throws when an Edit,
        ' Delete or paging command fires and its event is not handled.
        AddHandler ctrl.RowDeleting, AddressOf grd_list_Delete
        AddHandler ctrl.RowEditing, AddressOf grd_list_Edit
        AddHandler ctrl.PageIndexChanging, AddressOf grd_list_PageIndexChanging
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel5() As Label
        Dim ctrl As New Label()
        Label5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label5"
        ctrl.Text = "Classes Details"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel8() As Label
        Dim ctrl As New Label()
        Label8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label8"
        ctrl.Text = "The Fees above applies to the class(es) below"
        Return ctrl
    End Function

    ''' <summary>
    ''' The controls built from here through btnAddClass live inside pnlClass and, unlike the fee
    ''' controls, do not set TemplateControl.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlLabel6() As Label
        Dim ctrl As New Label()
        Label6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label6"
        ctrl.Text = "Academic Year:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Academic year list bound by AcademicYear text and YearID value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlDopAccYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopAccYear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopAccYear"
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ' AutoPostBack posts the form as soon as the year changes, raising
        ' dopAccYear_SelectedIndexChanged without any button click.
        ctrl.AutoPostBack = True
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopAccYear_SelectedIndexChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel3() As Label
        Dim ctrl As New Label()
        Label3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label3"
        ctrl.Text = "Term:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Term list with no blank entry and no post back on change.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlDopTerm() As DropDownList
        Dim ctrl As New DropDownList()
        dopTerm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ' With AppendDataBoundItems off, each binding replaces all entries, so the list holds only
        ' the bound terms and the required check fails only when the list is empty.
        ctrl.AppendDataBoundItems = False
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        ctrl.AutoPostBack = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Required check on dopTerm in group Validator, triggered only by btnAddClass.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel1() As Label
        Dim ctrl As New Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Class:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildClassBlankItem() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildClassItems(ByVal items As ListItemCollection)
        Dim blankItem As ListItem = BuildClassBlankItem()
        items.Add(blankItem)
    End Sub

    ''' <summary>
    ''' Class list bound by ClassName and ClassID, keeping a leading "-" entry whose empty value
    ''' fails RequiredFieldValidator3.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlDopClass() As DropDownList
        Dim ctrl As New DropDownList()
        dopClass = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopClass"
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "ClassName"
        ctrl.DataValueField = "ClassID"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        BuildClassItems(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "dopClass"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildControlLabel7() As Label
        Dim ctrl As New Label()
        Label7 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label7"
        ctrl.Text = "Boarding?:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Boarding choices carry the strings "true" and "false" as values, not Booleans.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildBoardingYesItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Yes"
        item.Value = "true"
        Return item
    End Function

    ''' <summary>
    ''' Pre-selected, so the list always has a value and "No" posts back unless the user picks
    ''' "Yes".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildBoardingNoItem() As ListItem
        Dim item As New ListItem()
        item.Text = "No"
        item.Value = "false"
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildBoardingItems(ByVal items As ListItemCollection)
        Dim yesItem As ListItem = BuildBoardingYesItem()
        items.Add(yesItem)
        Dim noItem As ListItem = BuildBoardingNoItem()
        items.Add(noItem)
    End Sub

    ''' <summary>
    ''' Two choices laid out side by side; it has no validator because one item is always selected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlRadBoarding() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radBoarding = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radBoarding"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        BuildBoardingItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Validates the Validator group (term and class) before raising btnAddClass_Click, independent
    ''' of the fee item inputs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlBtnAddClass() As Button
        Dim ctrl As New Button()
        btnAddClass = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAddClass"
        ctrl.Text = "Add to list"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf btnAddClass_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Panel holding the year, term, class and boarding rows; code can show or hide the whole block
    ''' through pnlClass.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlPnlClass() As Panel
        Dim ctrl As New Panel()
        pnlClass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlClass"
        Dim parser As IParserAccessor = ctrl
        ' Literal fragments open and close table rows around each child, so the panel's children
        ' must stay in this order for the HTML to nest correctly.
        parser.AddParsedSubObject(New LiteralControl("          " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim yearLabel As Label = BuildControlLabel6()
        parser.AddParsedSubObject(yearLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim yearList As DropDownList = BuildControlDopAccYear()
        parser.AddParsedSubObject(yearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "              <tr>" & vbCrLf & "                <td>"))
        Dim termLabel As Label = BuildControlLabel3()
        parser.AddParsedSubObject(termLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim termList As DropDownList = BuildControlDopTerm()
        parser.AddParsedSubObject(termList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim termValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(termValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>            " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim classLabel As Label = BuildControlLabel1()
        parser.AddParsedSubObject(classLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim classList As DropDownList = BuildControlDopClass()
        parser.AddParsedSubObject(classList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim classValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(classValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim boardingLabel As Label = BuildControlLabel7()
        parser.AddParsedSubObject(boardingLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim boardingList As RadioButtonList = BuildControlRadBoarding()
        parser.AddParsedSubObject(boardingList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "              <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
        Dim addClassButton As Button = BuildControlBtnAddClass()
        parser.AddParsedSubObject(addClassButton)
        parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Bound columns for the class grid read AccYear, Term, Class and Boarding from each data item.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildClassListYearField() As BoundField
        Dim field As New BoundField()
        field.DataField = "AccYear"
        field.HeaderText = "Academic Year"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildClassListTermField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Term"
        field.HeaderText = "Term"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildClassListClassField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Class"
        field.HeaderText = "Class"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildClassListBoardingField() As BoundField
        Dim field As New BoundField()
        field.DataField = "Boarding"
        field.HeaderText = "Boarding?"
        Return field
    End Function

    ''' <summary>
    ''' Same edit link as the fee grid's; its ID repeats safely because each row is a separate
    ''' naming container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildClassListEditButton() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnEdit"
        ctrl.CommandName = "Edit"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildClassListEditTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim editButton As LinkButton = BuildClassListEditButton()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildClassListEditField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildClassListEditTemplate), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildClassListDeleteButton() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ctrl.OnClientClick = "return confirm('Sure you want to remove this from the list?')"
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildClassListDeleteTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = BuildClassListDeleteButton()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function BuildClassListDeleteField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildClassListDeleteTemplate), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' Display order: Academic Year, Term, Class, Boarding, Edit, Delete.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildClassListColumns(ByVal columns As DataControlFieldCollection)
        Dim yearField As BoundField = BuildClassListYearField()
        columns.Add(yearField)
        Dim termField As BoundField = BuildClassListTermField()
        columns.Add(termField)
        Dim classField As BoundField = BuildClassListClassField()
        columns.Add(classField)
        Dim boardingField As BoundField = BuildClassListBoardingField()
        columns.Add(boardingField)
        Dim editField As TemplateField = BuildClassListEditField()
        columns.Add(editField)
        Dim deleteField As TemplateField = BuildClassListDeleteField()
        columns.Add(deleteField)
    End Sub

    ''' <summary>
    ''' Grid of class assignments the fees apply to, paged five rows at a time like the fee grid.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlGrdClassList() As GridView
        Dim ctrl As New GridView()
        grd_Class_List = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd_Class_List"
        ctrl.AutoGenerateColumns = False
        ' Four keys, so each row's DataKey holds TermID, ClassID, Boarding and AccYear for the
        ' edit and delete handlers.
        Dim keys(3) As String
        keys(0) = "TermID"
        keys(1) = "ClassID"
        keys(2) = "Boarding"
        keys(3) = "AccYear"
        ctrl.DataKeyNames = keys
        ctrl.AllowPaging = True
        ctrl.PageSize = 5
        BuildClassListColumns(ctrl.Columns)
        ' grd_OnRow is shared with grd_list; Delete, Edit and paging each get their own class-grid
        ' handler.
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        AddHandler ctrl.RowDeleting, AddressOf grd_Class_List_Delete
        AddHandler ctrl.RowEditing, AddressOf grd_Class_list_Edit
        AddHandler ctrl.PageIndexChanging, AddressOf grd_Class_List_PageIndexChanging
        Return ctrl
    End Function

    ''' <summary>
    ''' Has no ValidationGroup, so it checks only validators with an empty group, and every
    ''' validator built here belongs to a named group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildControlBtnSave() As Button
        Dim ctrl As New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the content placed in the master page's mainContent region; each child is appended in
    ''' render order, so moving a call moves that control in the output.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildControlContent1(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim hiddenId As HiddenField = BuildControlHdnID()
        parser.AddParsedSubObject(hiddenId)
        ' HTML tags are split across literals: the table opened here stays open until the literal
        ' after btnAdd closes it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = BuildControlLbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = BuildControlLblInform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim infoLabel As Label = BuildControlLblAInfo()
        parser.AddParsedSubObject(infoLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "        </thead>           " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim itemLabel As Label = BuildControlLbClassCat()
        parser.AddParsedSubObject(itemLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim feesItemList As DropDownList = BuildControlDopFeesItem()
        parser.AddParsedSubObject(feesItemList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim feesItemValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(feesItemValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim amountLabel As Label = BuildControlLabel2()
        parser.AddParsedSubObject(amountLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim amountBox As TextBox = BuildControlTxtAmount()
        parser.AddParsedSubObject(amountBox)
        Dim amountRangeValidator As RangeValidator = BuildControlRangeValidator1()
        parser.AddParsedSubObject(amountRangeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim amountValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator5()
        parser.AddParsedSubObject(amountValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>             " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim totalLabel As Label = BuildControlLabel4()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim totalAmountLabel As Label = BuildControlLblTotalAmount()
        parser.AddParsedSubObject(totalAmountLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>                " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
        Dim addButton As Button = BuildControlBtnAdd()
        parser.AddParsedSubObject(addButton)
        ' Closes the fee entry table before the fee grid is added, so the grid renders outside
        ' that table.
        parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            </table>            " & vbCrLf & "                    "))
        Dim itemGrid As GridView = BuildControlGrdList()
        parser.AddParsedSubObject(itemGrid)
        ' Markup taken from the page's string resource; the two numbers locate the text in it, and
        ' the call needs SetStringResourcePointer to have run first.
        parser.AddParsedSubObject(CreateResourceBasedLiteralControl(67767, 264, True))
        Dim classesLabel As Label = BuildControlLabel5()
        parser.AddParsedSubObject(classesLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim appliesLabel As Label = BuildControlLabel8()
        parser.AddParsedSubObject(appliesLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>   " & vbCrLf & "            "))
        Dim classPanel As Panel = BuildControlPnlClass()
        parser.AddParsedSubObject(classPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </table>" & vbCrLf & "                    "))
        Dim classGrid As GridView = BuildControlGrdClassList()
        parser.AddParsedSubObject(classGrid)
        ' Another resource-based block of markup, placed between the class grid and the Save
        ' button.
        parser.AddParsedSubObject(CreateResourceBasedLiteralControl(68031, 284, True))
        Dim saveButton As Button = BuildControlBtnSave()
        parser.AddParsedSubObject(saveButton)
        ' The Back button is plain HTML, so it navigates to Fees.aspx in the browser without
        ' posting the form or running validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Back"" onclick=""self.location='Fees.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>   " & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets page-level properties and registers the content template before any request event runs,
    ''' which is early enough for MasterPageFile to take effect.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildControlTree(ByVal page As myfinance_setups_setfees_aspx)
        page.MasterPageFile = "~/myFinance/Finance.master"
        page.MaintainScrollPositionOnPostBack = True
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' Registers BuildControlContent1 under "mainContent"; the master page instantiates it into
        ' its matching placeholder, so the name must match that placeholder's ID.
        AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Order matters here: the string resource pointer must be set before BuildControlTree, because
    ''' building the content reads literals from that resource.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        SetStringResourcePointer(stringResource, 0)
        BuildControlTree(Me)
        AddWrappedFileDependencies(fileDependencies)
        ' Turns on request validation, so form, query string and cookie values are checked for
        ' markup-like input when the page reads them.
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns the same constant on every call, so the value is identical for every instance of
    ''' this page type.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -216232853
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

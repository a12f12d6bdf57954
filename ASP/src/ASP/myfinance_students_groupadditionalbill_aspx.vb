' Renders a form for picking a student group (group type, group detail, school year and term),
' building a list of extra fee items with amounts, and applying them to that group's bill, all
' inside the "mainContent" placeholder of the finance master page. FrameworkInitialize drives
' construction through __BuildControlTree, which registers __BuildControlContent1 as the content
' template. That template builds hdnID, the hidden error panel and pnlDisplay, and pnlDisplay
' calls one builder per control in render order, with literal HTML between them. Each builder
' stores its control in a field of the base class, so the base class's event handlers can reach
' it.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Derives from myFinance_Students_GroupAdditionalBill, which declares the control fields and the
''' event handlers wired below. IRequiresSessionState gives each request read-write access to
''' session state, and IHttpHandler lets the class serve requests directly.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_students_groupadditionalbill_aspx
    Inherits myFinance_Students_GroupAdditionalBill
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances in the application domain. The first constructed page sets it to
    ''' True, so later instances skip building the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Left as Nothing and passed to SetStringResourcePointer with offset 0 in FrameworkInitialize,
    ''' before any resource-based literal control is created.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the page's four source files, built once by the first instance and attached
    ''' to every instance in FrameworkInitialize, so a change to any of them invalidates the page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' The base constructor runs first, so base-class field initializers have run before the
        ' virtual path and timeout are set.
        MyBase.New()
        ' Setting the virtual path gives "~" relative URLs and dependency paths a base to resolve
        ' against.
        Me.AppRelativeVirtualPath = "~/myFinance/Students/GroupAdditionalBill.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' In Visual Basic an upper bound of 3 gives four slots (0 through 3), one for each
            ' file listed below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Students/GroupAdditionalBill.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.vb"
            dependencies(3) = "~/myFinance/Students/GroupAdditionalBill.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 is about 347 days. ASP.NET applies it
        ' only when debug compilation is off.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblError() As Label
        Dim ctrl As Label = New Label()
        lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As Panel
        Dim ctrl As Panel = New Panel()
        pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' The literal wraps the error label in a definition-list and unordered-list structure, so
        ' the label renders inside the styled error block.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As Label = __BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblPSchInfo() As Label
        Dim ctrl As Label = New Label()
        lblPSchInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPSchInfo"
        ctrl.Text = "Group Identification"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel3() As Label
        Dim ctrl As Label = New Label()
        Label3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label3"
        ctrl.Text = "Group Type:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Gender"
        item.Value = "Gender"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Level"
        item.Value = "Level"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "House"
        item.Value = "House"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Dormitory"
        item.Value = "Dormitory"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Program"
        item.Value = "Program"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim chooseItem As ListItem = __BuildControl__control3()
        __ctrl.Add(chooseItem)
        Dim genderItem As ListItem = __BuildControl__control4()
        __ctrl.Add(genderItem)
        Dim levelItem As ListItem = __BuildControl__control5()
        __ctrl.Add(levelItem)
        Dim houseItem As ListItem = __BuildControl__control6()
        __ctrl.Add(houseItem)
        Dim dormitoryItem As ListItem = __BuildControl__control7()
        __ctrl.Add(dormitoryItem)
        Dim programItem As ListItem = __BuildControl__control8()
        __ctrl.Add(programItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldopGroupType() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        dopGroupType = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopGroupType"
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control2(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopGroupType_SelectedIndexChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "dopGroupType"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel5() As Label
        Dim ctrl As Label = New Label()
        Label5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label5"
        ctrl.Text = "Group Detail:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim chooseItem As ListItem = __BuildControl__control10()
        __ctrl.Add(chooseItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldopGroup() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        dopGroup = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopGroup"
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "GroupText"
        ctrl.DataValueField = "GroupID"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "dopGroup"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As Label
        Dim ctrl As Label = New Label()
        lbTitle = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "School Year:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control12()
        __ctrl.Add(emptyItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldopSchYear() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        dopSchYear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSchYear"
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = True
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control11(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopSchYear_SelectedIndexChanged
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopSchYear"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblProg() As Label
        Dim ctrl As Label = New Label()
        lblProg = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblProg"
        ctrl.Text = "Term:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control14()
        __ctrl.Add(emptyItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldopTerm() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        dopTerm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control13(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As Label = New Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Add Additional Items to Group Bill"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbClassCat() As Label
        Dim ctrl As Label = New Label()
        lbClassCat = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbClassCat"
        ctrl.Text = "Item:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNewItem() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtNewItem = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNewItem"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator5"
        ctrl.ControlToValidate = "txtNewItem"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As Label
        Dim ctrl As Label = New Label()
        Label2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Amount:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAmount() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAmount"
        ctrl.Width = New Unit(81.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRangeValidator1() As RangeValidator
        Dim ctrl As RangeValidator = New RangeValidator()
        RangeValidator1 = ctrl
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        RequiredFieldValidator6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator6"
        ctrl.ControlToValidate = "txtAmount"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel4() As Label
        Dim ctrl As Label = New Label()
        Label4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label4"
        ctrl.Text = "Total Added Amount:"
        ctrl.Font.Bold = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTotalAmount() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtTotalAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTotalAmount"
        ctrl.ReadOnly = True
        ctrl.Width = New Unit(79.0R, UnitType.Pixel)
        ctrl.Font.Bold = True
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdd() As Button
        Dim ctrl As Button = New Button()
        btnAdd = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdd"
        ctrl.Text = "Add to list"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "ListValidator"
        AddHandler ctrl.Click, AddressOf Me.btnAdd_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "ItemName"
        field.HeaderText = "Item Name"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As BoundField
        Dim field As BoundField = New BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Amount"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnEdit"
        ctrl.CommandName = "Edit"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim editButton As LinkButton = __BuildControl__control20()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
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
    Private Sub __BuildControl__control22(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control23()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As TemplateField
        ' The Delete column. As with Edit, it uses a bind-free template.
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As DataControlFieldCollection)
        Dim itemNameField As BoundField = __BuildControl__control16()
        __ctrl.Add(itemNameField)
        Dim amountField As BoundField = __BuildControl__control17()
        __ctrl.Add(amountField)
        Dim editField As TemplateField = __BuildControl__control18()
        __ctrl.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control21()
        __ctrl.Add(deleteField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrd_list() As GridView
        Dim ctrl As GridView = New GridView()
        grd_list = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd_list"
        ctrl.AutoGenerateColumns = False
        Dim keyNames(1) As String
        keyNames(0) = "FeesItemID"
        keyNames(1) = "Amount"
        ' The array from keyNames(1) has two slots (0 and 1), matching the two key fields.
        ctrl.DataKeyNames = keyNames
        __BuildControl__control15(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf Me.grd_list_Delete
        AddHandler ctrl.RowEditing, AddressOf Me.grd_list_Edit
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnApplyNew() As Button
        Dim ctrl As Button = New Button()
        btnApplyNew = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnApplyNew"
        ctrl.Text = "Apply Additional Fees"
        ctrl.CssClass = "button"
        AddHandler ctrl.Click, AddressOf Me.btnApplyNew_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As Panel
        Dim ctrl As Panel = New Panel()
        pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ctrl.Visible = True
        Dim parser As IParserAccessor = ctrl
        ' Opens the table and its header cell, which the next literal closes after the section
        ' label.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
        Dim infoLabel As Label = __BuildControllblPSchInfo()
        parser.AddParsedSubObject(infoLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>               " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
        Dim groupTypeLabel As Label = __BuildControlLabel3()
        parser.AddParsedSubObject(groupTypeLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim groupTypeList As DropDownList = __BuildControldopGroupType()
        parser.AddParsedSubObject(groupTypeList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim groupTypeValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(groupTypeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim groupDetailLabel As Label = __BuildControlLabel5()
        parser.AddParsedSubObject(groupDetailLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim groupList As DropDownList = __BuildControldopGroup()
        parser.AddParsedSubObject(groupList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim groupValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(groupValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
        Dim yearLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(yearLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim yearList As DropDownList = __BuildControldopSchYear()
        parser.AddParsedSubObject(yearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim yearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim termLabel As Label = __BuildControllblProg()
        parser.AddParsedSubObject(termLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
        Dim termList As DropDownList = __BuildControldopTerm()
        parser.AddParsedSubObject(termList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(termValidator)
        ' The static markup between the term row and the "Add Additional Items" heading comes from
        ' the page's string resource at the given offset and length, not from an inline literal.
        ' The literal that follows closes a header cell, so that resource block must open one.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(135111, 288, True))
        Dim itemsTitleLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(itemsTitleLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>" & vbCrLf & "           <tr>" & vbCrLf & "                <td>"))
        Dim itemLabel As Label = __BuildControllbClassCat()
        parser.AddParsedSubObject(itemLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                   "))
        Dim itemTextBox As TextBox = __BuildControltxtNewItem()
        parser.AddParsedSubObject(itemTextBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim itemValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
        parser.AddParsedSubObject(itemValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim amountLabel As Label = __BuildControlLabel2()
        parser.AddParsedSubObject(amountLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim amountTextBox As TextBox = __BuildControltxtAmount()
        parser.AddParsedSubObject(amountTextBox)
        ' The range validator sits right after the textbox, with no whitespace literal between
        ' them, so its "*" renders directly beside the amount box.
        Dim amountRangeValidator As RangeValidator = __BuildControlRangeValidator1()
        parser.AddParsedSubObject(amountRangeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim amountValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
        parser.AddParsedSubObject(amountValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>             " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
        Dim totalLabel As Label = __BuildControlLabel4()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim totalTextBox As TextBox = __BuildControltxtTotalAmount()
        parser.AddParsedSubObject(totalTextBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>                " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
        Dim addButton As Button = __BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
        ' The grid sits in its own full-width centered row between the Add button and the Apply
        ' button.
        Dim listGrid As GridView = __BuildControlgrd_list()
        parser.AddParsedSubObject(listGrid)
        parser.AddParsedSubObject(New LiteralControl("                   " & vbCrLf & "                    </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr><td colspan=""2"" align=""center"">" & vbCrLf & "                      "))
        Dim applyButton As Button = __BuildControlbtnApplyNew()
        parser.AddParsedSubObject(applyButton)
        ' Closes the table body and the table opened at the start of the panel.
        parser.AddParsedSubObject(New LiteralControl("</td></tr> " & vbCrLf & "        </tbody>       " & vbCrLf & "   </table>" & vbCrLf & " "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The script path is relative to the page URL, two folders up from myFinance/Students.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        Dim idField As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim errorPanel As Panel = __BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New LiteralControl("    " & vbCrLf))
        Dim displayPanel As Panel = __BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(135399, 283, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_groupadditionalbill_aspx)
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' "mainContent" must match a ContentPlaceHolder ID in Finance.master. The template builder
        ' defers __BuildControlContent1 until the master page instantiates that placeholder.
        Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace is added at the top level; all visible content goes through the content
        ' template.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so form, query string and cookie values are checked for
        ' potentially dangerous content when the page first reads them.
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 242826588
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

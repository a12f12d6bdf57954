' Builds the control tree for the fee-setup page at ~/myFinance/Setups/Fees.aspx on top of the
' myFinance_Setups_Fees base class. Each builder assigns the matching base-class field (hdnID,
' dopSchYear, grd and the rest) and wires that class's handlers. FrameworkInitialize calls
' __BuildControlTree, which sets the master page and registers __BuildControlContent1 as the
' "mainContent" template. When that template is instantiated, it calls the individual builders in
' markup order: four hidden fields, a form of three auto-postback drop-downs with required
' validators, an "Add New" button, and a paged grid. The grid shows five bound columns plus edit,
' print and delete links built per row from its TermID, ClassID and Boarding values.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope>
Public Class myfinance_setups_fees_aspx
    Inherits Global.myFinance_Setups_Fees
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Guards the one-time setup of the shared fields below. The first constructed instance fills
    ''' them and sets this flag, and later instances skip that block.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Handed to SetStringResourcePointer in FrameworkInitialize before any resource-based literal
    ''' is created. The constructor sets it to Nothing.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped dependency list built once in the constructor and attached to every instance in
    ''' FrameworkInitialize, so all requests share one list.
    ''' </summary>
    Private Shared __fileDependencies As Object

    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/Fees.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' New String(3) has an upper bound of 3, so it holds the four paths at indices 0
            ' through 3.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/myFinance/Setups/Fees.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Setups/Fees.aspx.cs"
            ' The list covers the page, the master page and both code files, so a change to any of
            ' them marks the page as out of date.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Each hidden-field builder stores the new control in its base-class field before returning,
    ''' so code-behind can read and write it. None sets a Value, so each one starts empty.
    ''' </summary>
    Private Function __BuildControlhdnID() As HiddenField
        Dim field As New HiddenField()
        hdnID = field
        field.TemplateControl = Me
        field.ID = "hdnID"
        Return field
    End Function

    Private Function __BuildControlhdnTermID() As HiddenField
        Dim field As New HiddenField()
        hdnTermID = field
        field.TemplateControl = Me
        field.ID = "hdnTermID"
        Return field
    End Function

    Private Function __BuildControlhdnClassID() As HiddenField
        Dim field As New HiddenField()
        hdnClassID = field
        field.TemplateControl = Me
        field.ID = "hdnClassID"
        Return field
    End Function

    Private Function __BuildControlhdnBoarding() As HiddenField
        Dim field As New HiddenField()
        hdnBoarding = field
        field.TemplateControl = Me
        field.ID = "hdnBoarding"
        Return field
    End Function

    ''' <summary>
    ''' ApplyStyleSheetSkin runs before ID and Text are set, so the literal text assigned here
    ''' overrides any skin value for the same property.
    ''' </summary>
    Private Function __BuildControllbTable() As Label
        Dim label As New Label()
        lbTable = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbTable"
        label.Text = "View Fees Setups"
        Return label
    End Function

    Private Function __BuildControllblinform() As Label
        Dim label As New Label()
        lblinform = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblinform"
        label.Text = "Columns marked (*) are Required"
        Return label
    End Function

    Private Function __BuildControllbTitle() As Label
        Dim label As New Label()
        lbTitle = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lbTitle"
        label.Text = "School Year:"
        Return label
    End Function

    ''' <summary>
    ''' Placeholder item "-" with an empty value. RequiredFieldValidator's InitialValue defaults to
    ''' the empty string, so validation fails while this item is selected.
    ''' </summary>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    Private Sub __BuildControl__control2(items As ListItemCollection)
        Dim item As ListItem = __BuildControl__control3()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' AppendDataBoundItems keeps the "-" placeholder at the top when DataBind adds the year rows.
    ''' Without it, binding would clear the placeholder, and the validator could never catch an
    ''' unchosen year. Bound rows must expose AcademicYear and YearID. AutoPostBack posts on each
    ''' change so dopSchYear_SelectedIndexChanged runs on the server.
    ''' </summary>
    Private Function __BuildControldopSchYear() As DropDownList
        Dim list As New DropDownList()
        dopSchYear = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopSchYear"
        list.AppendDataBoundItems = True
        list.AutoPostBack = True
        list.DataTextField = "AcademicYear"
        list.DataValueField = "YearID"
        list.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control2(list.Items)
        AddHandler list.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
        Return list
    End Function

    ''' <summary>
    ''' All three validators share the "Validator" group and are checked only when validation for
    ''' that group runs. The "*" child literal is what the validator displays inline, while
    ''' ErrorMessage "Required" is the text a summary would show.
    ''' </summary>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator3 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator3"
        validator.ControlToValidate = "dopSchYear"
        validator.ErrorMessage = "Required"
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    Private Function __BuildControllblProg() As Label
        Dim label As New Label()
        lblProg = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblProg"
        label.Text = "Term Name:"
        Return label
    End Function

    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    Private Sub __BuildControl__control4(items As ListItemCollection)
        Dim item As ListItem = __BuildControl__control5()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' Same pattern as the year list: the "-" placeholder survives binding, and rows must expose
    ''' TermName and TermID. Each change posts back to dopTerm_SelectedIndexChanged.
    ''' </summary>
    Private Function __BuildControldopTerm() As DropDownList
        Dim list As New DropDownList()
        dopTerm = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopTerm"
        list.AppendDataBoundItems = True
        list.AutoPostBack = True
        list.DataTextField = "TermName"
        list.DataValueField = "TermID"
        list.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control4(list.Items)
        AddHandler list.SelectedIndexChanged, AddressOf dopTerm_SelectedIndexChanged
        Return list
    End Function

    ''' <summary>
    ''' Fails while dopTerm still has its empty-valued placeholder selected.
    ''' </summary>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator2 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator2"
        validator.ControlToValidate = "dopTerm"
        validator.ErrorMessage = "Required"
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    ''' <summary>
    ''' Despite its field name, this label captions the class list with "Class:".
    ''' </summary>
    Private Function __BuildControllblBeginDate() As Label
        Dim label As New Label()
        lblBeginDate = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblBeginDate"
        label.Text = "Class:"
        Return label
    End Function

    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    Private Sub __BuildControl__control6(items As ListItemCollection)
        Dim item As ListItem = __BuildControl__control7()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' Class list, 250 pixels wide against 100 for the other two lists. Bound rows must expose
    ''' ClassName and ClassID, and the "-" placeholder is kept.
    ''' </summary>
    Private Function __BuildControldopClass() As DropDownList
        Dim list As New DropDownList()
        dopClass = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopClass"
        list.AppendDataBoundItems = True
        list.AutoPostBack = True
        list.DataTextField = "ClassName"
        list.DataValueField = "ClassID"
        list.Width = New Unit(250.0R, UnitType.Pixel)
        __BuildControl__control6(list.Items)
        AddHandler list.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
        Return list
    End Function

    ''' <summary>
    ''' Fails while dopClass still has its empty-valued placeholder selected.
    ''' </summary>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator1 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator1"
        validator.ControlToValidate = "dopClass"
        validator.ErrorMessage = "Required"
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    ''' <summary>
    ''' Save button labeled "Add New"; clicking it posts back and runs btnSave_Click in the base
    ''' class.
    ''' </summary>
    Private Function __BuildControlbtnSave() As Button
        Dim button As New Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.Text = "Add New"
        button.CssClass = "button"
        AddHandler button.Click, AddressOf btnSave_Click
        Return button
    End Function

    ''' <summary>
    ''' Bound columns read the named field from each data row. A data source missing AcademicYear,
    ''' TermName, ClassName, Boarding or TotalBill fails when the grid binds.
    ''' </summary>
    Private Function __BuildControl__control9() As BoundField
        Dim field As New BoundField()
        field.DataField = "AcademicYear"
        field.HeaderText = "Academic Year"
        Return field
    End Function

    Private Function __BuildControl__control10() As BoundField
        Dim field As New BoundField()
        field.DataField = "TermName"
        field.HeaderText = "Term"
        Return field
    End Function

    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "ClassName"
        field.HeaderText = "Class"
        Return field
    End Function

    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        field.DataField = "Boarding"
        field.HeaderText = "Boarding?"
        Return field
    End Function

    Private Function __BuildControl__control13() As BoundField
        Dim field As New BoundField()
        field.DataField = "TotalBill"
        field.HeaderText = "Total Bills"
        Return field
    End Function

    ''' <summary>
    ''' DataBoundLiteralControl(4, 3) interleaves four static strings with three bound strings as
    ''' static0, bound0, static1, bound1, static2, bound2, static3. For TermID 2, ClassID 5 and
    ''' Boarding 1, the link is SetFees.aspx?Mode=Edit&amp;TermID=2&amp;ClassID=5&amp;Boarding=1,
    ''' wrapped around the pencil image.
    ''' </summary>
    Private Function __BuildControl__control16() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(4, 3)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    <a href=""SetFees.aspx?Mode=Edit&TermID=")
        literal.SetStaticString(1, "&ClassID=")
        literal.SetStaticString(2, "&Boarding=")
        literal.SetStaticString(3, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                  ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control16
        Return literal
    End Function

    ''' <summary>
    ''' Runs as each row binds. Eval reads the current row's fields, and Convert.ToString with
    ''' CurrentCulture turns them into text. Index 0 is TermID, 1 is ClassID and 2 is Boarding; this
    ''' order must match the static strings' positions.
    ''' </summary>
    Public Sub __DataBind__control16(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim dataContainer As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("TermID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ClassID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(2, Convert.ToString(MyBase.Eval("Boarding"), CultureInfo.CurrentCulture))
    End Sub

    Private Sub __BuildControl__control15(ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control16()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    ''' <summary>
    ''' Passing Nothing as the extract method means the template only renders values; it supplies
    ''' nothing back for two-way binding.
    ''' </summary>
    Private Function __BuildControl__control14() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    ''' <summary>
    ''' Same three-value link layout as the edit column, but it points back to Fees.aspx and appends
    ''' &amp;Ty=P after the Boarding value, with "Print" as the link text.
    ''' </summary>
    Private Function __BuildControl__control19() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(4, 3)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    <a href=""Fees.aspx?Mode=Edit&TermID=")
        literal.SetStaticString(1, "&ClassID=")
        literal.SetStaticString(2, "&Boarding=")
        literal.SetStaticString(3, "&Ty=P"">" & vbCrLf & "                    Print" & vbCrLf & "                    </a>" & vbCrLf & "                  ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control19
        Return literal
    End Function

    Public Sub __DataBind__control19(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim dataContainer As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("TermID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ClassID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(2, Convert.ToString(MyBase.Eval("Boarding"), CultureInfo.CurrentCulture))
    End Sub

    Private Sub __BuildControl__control18(ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control19()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    Private Function __BuildControl__control17() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18), Nothing)
        field.HeaderText = "Print"
        Return field
    End Function

    ''' <summary>
    ''' When the confirm dialog is cancelled, OnClientClick returns false, which stops the postback.
    ''' On confirm, CommandName "Delete" makes the GridView raise RowDeleting, which calls
    ''' grd_Delete. The ID repeats in every row but stays unique inside each row's naming container.
    ''' </summary>
    Private Function __BuildControl__control22() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "lbtnDelete"
        link.OnClientClick = "return confirm('Sure you want to delete this?')"
        link.CommandName = "Delete"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                        "))
        Return link
    End Function

    ''' <summary>
    ''' The item template places the delete link between whitespace literals inside each row's cell.
    ''' </summary>
    Private Sub __BuildControl__control21(ctrl As Control)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim link As LinkButton = __BuildControl__control22()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    Private Function __BuildControl__control20() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control21), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' The order of the Add calls fixes the column order: year, term, class, boarding, total, edit,
    ''' print, delete.
    ''' </summary>
    Private Sub __BuildControl__control8(columns As DataControlFieldCollection)
        Dim yearField As BoundField = __BuildControl__control9()
        columns.Add(yearField)
        Dim termField As BoundField = __BuildControl__control10()
        columns.Add(termField)
        Dim classField As BoundField = __BuildControl__control11()
        columns.Add(classField)
        Dim boardingField As BoundField = __BuildControl__control12()
        columns.Add(boardingField)
        Dim totalField As BoundField = __BuildControl__control13()
        columns.Add(totalField)
        Dim editField As TemplateField = __BuildControl__control14()
        columns.Add(editField)
        Dim printField As TemplateField = __BuildControl__control17()
        columns.Add(printField)
        Dim deleteField As TemplateField = __BuildControl__control20()
        columns.Add(deleteField)
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is False, so only the eight columns added by __BuildControl__control8
    ''' appear.
    ''' </summary>
    Private Function __BuildControlgrd() As GridView
        Dim grid As New GridView()
        grd = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grd"
        grid.AutoGenerateColumns = False
        ' New String(2) has three elements. Together the three names form each row's DataKeys
        ' entry, which grd_Delete can use to identify the row being deleted.
        Dim keyNames As String() = New String(2) {}
        keyNames(0) = "TermID"
        keyNames(1) = "ClassID"
        keyNames(2) = "Boarding"
        grid.DataKeyNames = keyNames
        ' Paging shows 25 rows per page. Page changes raise PageIndexChanging, which is routed to
        ' grd_PageIndexChanging in the base class.
        grid.AllowPaging = True
        grid.PageSize = 25
        __BuildControl__control8(grid.Columns)
        AddHandler grid.RowDeleting, AddressOf grd_Delete
        AddHandler grid.RowCreated, AddressOf grd_OnRow
        AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
        Return grid
    End Function

    ''' <summary>
    ''' Content-template builder. The order of AddParsedSubObject calls is the render order, so the
    ''' literal HTML fragments between controls must stay in sequence to keep the table tags
    ''' balanced.
    ''' </summary>
    Private Sub __BuildControlContent1(ctrl As Control)
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim idField As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim termIdField As HiddenField = __BuildControlhdnTermID()
        parser.AddParsedSubObject(termIdField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim classIdField As HiddenField = __BuildControlhdnClassID()
        parser.AddParsedSubObject(classIdField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim boardingField As HiddenField = __BuildControlhdnBoarding()
        parser.AddParsedSubObject(boardingField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim titleLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim yearList As DropDownList = __BuildControldopSchYear()
        parser.AddParsedSubObject(yearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim yearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim termLabel As Label = __BuildControllblProg()
        parser.AddParsedSubObject(termLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
        Dim termList As DropDownList = __BuildControldopTerm()
        parser.AddParsedSubObject(termList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(termValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim classLabel As Label = __BuildControllblBeginDate()
        parser.AddParsedSubObject(classLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim classList As DropDownList = __BuildControldopClass()
        parser.AddParsedSubObject(classList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(classValidator)
        ' Inserts a literal taken from the page's string resource through the pointer set in
        ' FrameworkInitialize, between the class validator and the save button.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(65951, 273, True))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates to default.aspx in the browser, with no
        ' postback and no validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets MasterPageFile during FrameworkInitialize, which is early enough for it to take effect.
    ''' The "mainContent" name must match a ContentPlaceHolder in Finance.master, or the content
    ''' template has nowhere to go.
    ''' </summary>
    Private Sub __BuildControlTree(ctrl As myfinance_setups_fees_aspx)
        ctrl.MasterPageFile = "~/myFinance/Finance.master"
        ctrl.MaintainScrollPositionOnPostBack = True
        ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' The string resource pointer is set before __BuildControlTree because resource-based literals
    ''' read from it. ValidateInput then turns on request validation, so Form, QueryString and
    ''' Cookies values are checked when first read.
    ''' </summary>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value that the framework uses to identify this page type, for example when
    ''' checking view state.
    ''' </summary>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -498371109
    End Function

    ''' <summary>
    ''' Delegates the whole request lifecycle to the base page.
    ''' </summary>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

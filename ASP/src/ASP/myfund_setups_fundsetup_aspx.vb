' Builds a fund setup page for a term. An item is picked from a drop-down list and given an
' amount, then added with "Add to list" into a paged grid, and the list is stored with Save. The
' item and amount checks belong to the "ListValidator" group, so they run only when Add is
' clicked. The grid's Edit and Delete link buttons reach the inherited row handlers through their
' command names. The constructor records the page path and, once per type, the dependency list.
' FrameworkInitialize then builds the tree, registers the dependencies and turns on request
' validation. Each control is also assigned to its inherited field so that the inherited handlers
' can read it.
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myfund_setups_fundsetup_aspx
    Inherits myFund_Setups_fundSetup
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared flag that becomes True after the first constructor, so the dependency list is wrapped
    ''' once per type.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Wrapped once and reused on every request by AddWrappedFileDependencies in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/myFund/Setups/fundSetup.aspx"
        If Not __initialized Then
            ' Four slots, indexes 0 to 3: the page, the master page and their two code files.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFund/Setups/fundSetup.aspx"
            dependencies(1) = "~/myFund/iFund.master"
            dependencies(2) = "~/myFund/iFund.master.cs"
            dependencies(3) = "~/myFund/Setups/fundSetup.aspx.cs"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' The value is in seconds and is applied on each construction.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As New HiddenField()
        ' A HiddenField renders as a hidden input, so a value set on the server is posted back
        ' with the form on the next request.
        Me.hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnTermID() As HiddenField
        Dim ctrl As New HiddenField()
        ' Second hidden value, rendered right after hdnID and before the table.
        Me.hdnTermID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnTermID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Fund Setup for Term"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblAInfo() As Label
        Dim ctrl As New Label()
        Me.lblAInfo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAInfo"
        ctrl.Text = "Fund Items"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllbClassCat() As Label
        Dim ctrl As New Label()
        Me.lbClassCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbClassCat"
        ctrl.Text = "Item:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        ' The empty Value lets RequiredFieldValidator2, whose InitialValue is left empty, treat
        ' "-" as no choice, so Add is blocked until a real item is picked.
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = Me.__BuildControl__control3()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldopFeesItem() As DropDownList
        Dim ctrl As New DropDownList()
        Me.dopFeesItem = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopFeesItem"
        ' Keeps the static "-" entry when data is bound; without this, binding would replace the
        ' item list and the placeholder would be lost.
        ctrl.AppendDataBoundItems = True
        ' Any data bound to this list must supply columns named ItemName for the display text and
        ' FeesItemID for the value.
        ctrl.DataTextField = "ItemName"
        ctrl.DataValueField = "FeesItemID"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        ' Changing the selection does not post back; the value is read only when a button posts
        ' the form.
        ctrl.AutoPostBack = False
        ' The static placeholder is added at build time, so it sits ahead of any items appended
        ' later by binding.
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' Refers to the drop-down by its ID string, which must stay in step with "dopFeesItem".
        ctrl.ControlToValidate = "dopFeesItem"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabel2() As Label
        Dim ctrl As New Label()
        Me.Label2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Amount:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtAmount() As TextBox
        Dim ctrl As New TextBox()
        Me.txtAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAmount"
        ctrl.Width = New Unit(81.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRangeValidator1() As RangeValidator
        Dim ctrl As New RangeValidator()
        Me.RangeValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RangeValidator1"
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.ControlToValidate = "txtAmount"
        ' Limits are compared as Double because of Type below: "99999.5" passes, while "100001",
        ' "-1" and non-numeric text fail. Empty text is not checked by a RangeValidator, which is
        ' why reqAmt also exists.
        ctrl.MaximumValue = "100000"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.Double
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlreqAmt() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.reqAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqAmt"
        ' Catches the empty amount that RangeValidator1 lets through, so Add needs a number
        ' between 0 and 100000.
        ctrl.ControlToValidate = "txtAmount"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "ListValidator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabel4() As Label
        Dim ctrl As New Label()
        Me.Label4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label4"
        ctrl.Text = "Total Amount:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblTotalAmount() As Label
        Dim ctrl As New Label()
        Me.lblTotalAmount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTotalAmount"
        ' The total starts at "0" in bold, and nothing in this page's markup changes it.
        ctrl.Text = "0"
        ctrl.Font.Bold = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnAdd() As Button
        Dim ctrl As New Button()
        Me.btnAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdd"
        ctrl.Text = "Add to list"
        ctrl.CssClass = "button"
        ' Add validates only the "ListValidator" group (item chosen, amount present and in range)
        ' before btnAdd_Click runs.
        ctrl.ValidationGroup = "ListValidator"
        AddHandler ctrl.Click, AddressOf Me.btnAdd_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As BoundField
        Dim field As New BoundField()
        ' Grid data must expose ItemName and Amount columns for these two bound fields.
        field.DataField = "ItemName"
        field.HeaderText = "Item Name"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As BoundField
        Dim field As New BoundField()
        field.DataField = "Amount"
        field.HeaderText = "Amount"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The "lbtnEdit" ID repeats in every row; each row acts as its own naming container, so
        ' the IDs do not clash.
        ctrl.ID = "lbtnEdit"
        ' No Click handler is attached; CommandName "Edit" makes the GridView raise RowEditing,
        ' which is handled by grd_list_Edit.
        ctrl.CommandName = "Edit"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & _
            "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim editButton As LinkButton = Me.__BuildControl__control9()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As TemplateField
        Dim field As New TemplateField()
        ' The builder runs __BuildControl__control8 once per data row; Nothing means no two-way
        ' binding extraction is supplied.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' If the browser confirm is cancelled, the script returns false, the postback is stopped
        ' and RowDeleting never fires.
        ctrl.OnClientClick = "return confirm('Sure you want to remove this from the list?')"
        ' The "Delete" command makes the GridView raise RowDeleting, which is routed to
        ' grd_list_Delete.
        ctrl.CommandName = "Delete"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & _
            "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = Me.__BuildControl__control12()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As TemplateField
        Dim field As New TemplateField()
        ' Same per-row builder pattern as the Edit column, using the Delete button template.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As DataControlFieldCollection)
        ' The order of the Add calls sets the column order: Item Name, Amount, Edit, Delete.
        Dim itemNameField As BoundField = Me.__BuildControl__control5()
        __ctrl.Add(itemNameField)
        Dim amountField As BoundField = Me.__BuildControl__control6()
        __ctrl.Add(amountField)
        Dim editField As TemplateField = Me.__BuildControl__control7()
        __ctrl.Add(editField)
        Dim deleteField As TemplateField = Me.__BuildControl__control10()
        __ctrl.Add(deleteField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlgrd_list() As GridView
        Dim ctrl As New GridView()
        Me.grd_list = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd_list"
        ' Turns off automatic columns, so only the four fields added below are shown, whatever the
        ' data source holds.
        ctrl.AutoGenerateColumns = False
        ' An upper bound of 1 gives two key names; for each row the GridView keeps FeesItemID and
        ' Amount in DataKeys, so the row handlers can read both by row index.
        Dim keyNames(1) As String
        keyNames(0) = "FeesItemID"
        keyNames(1) = "Amount"
        ctrl.DataKeyNames = keyNames
        ' Five rows per page, so 12 list entries show as pages of 5, 5 and 2. With manual binding
        ' the GridView needs the PageIndexChanging handler wired below.
        ctrl.AllowPaging = True
        ctrl.PageSize = 5
        Me.__BuildControl__control4(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf Me.grd_list_Delete
        AddHandler ctrl.RowEditing, AddressOf Me.grd_list_Edit
        ' Routes page changes to the inherited grd_list_PageIndexChanging, which must set the new
        ' page index and rebind for paging to work.
        AddHandler ctrl.PageIndexChanging, AddressOf Me.grd_list_PageIndexChanging
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Save sets no ValidationGroup, so it checks only the default group; the item and amount
        ' validators in "ListValidator" do not block saving.
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        ' The hidden fields are placed before the table so that both post back with every form
        ' submission.
        Dim idField As HiddenField = Me.__BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim termIdField As HiddenField = Me.__BuildControlhdnTermID()
        parser.AddParsedSubObject(termIdField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            " <table class=""adminlist"">" & vbCrLf & _
            "        <thead>" & vbCrLf & _
            "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = Me.__BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & _
            "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = Me.__BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & _
            "        </thead>" & vbCrLf & _
            "        <tbody> " & vbCrLf & _
            "        <thead>" & vbCrLf & _
            "            <tr><th colspan=""2"">"))
        Dim itemsLabel As Label = Me.__BuildControllblAInfo()
        parser.AddParsedSubObject(itemsLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & _
            "        </thead>           " & vbCrLf & _
            "            <tr>" & vbCrLf & _
            "                <td>"))
        Dim itemLabel As Label = Me.__BuildControllbClassCat()
        parser.AddParsedSubObject(itemLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & _
            "                <td>" & vbCrLf & _
            "                    "))
        Dim feesItemList As DropDownList = Me.__BuildControldopFeesItem()
        parser.AddParsedSubObject(feesItemList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim feesItemValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(feesItemValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                </td>" & vbCrLf & _
            "            </tr>" & vbCrLf & _
            "            <tr>" & vbCrLf & _
            "                <td>"))
        Dim amountLabel As Label = Me.__BuildControlLabel2()
        parser.AddParsedSubObject(amountLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & _
            "                <td>" & vbCrLf & _
            "                    "))
        Dim amountBox As TextBox = Me.__BuildControltxtAmount()
        parser.AddParsedSubObject(amountBox)
        ' The range validator follows the text box directly, with no literal between them, and the
        ' required validator comes after it.
        Dim amountRange As RangeValidator = Me.__BuildControlRangeValidator1()
        parser.AddParsedSubObject(amountRange)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim amountRequired As RequiredFieldValidator = Me.__BuildControlreqAmt()
        parser.AddParsedSubObject(amountRequired)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                </td>" & vbCrLf & _
            "            </tr>             " & vbCrLf & _
            "             <tr>" & vbCrLf & _
            "                <td>"))
        Dim totalCaption As Label = Me.__BuildControlLabel4()
        parser.AddParsedSubObject(totalCaption)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & _
            "                <td>" & vbCrLf & _
            "                    "))
        Dim totalLabel As Label = Me.__BuildControllblTotalAmount()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                    " & vbCrLf & _
            "                </td>" & vbCrLf & _
            "            </tr>                " & vbCrLf & _
            "            <tr>" & vbCrLf & _
            "                <td colspan=""2"" align=""center"">" & vbCrLf & _
            "                    "))
        ' The Add button sits in a centred row that spans both columns of the entry table.
        Dim addButton As Button = Me.__BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                    " & vbCrLf & _
            "                </td>" & vbCrLf & _
            "            </tr>" & vbCrLf & _
            "            </table>            " & vbCrLf & _
            "            "))
        ' The grid is added after the entry table closes, so it renders between the two tables.
        Dim listGrid As GridView = Me.__BuildControlgrd_list()
        parser.AddParsedSubObject(listGrid)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "    <table class=""adminlist"">" & vbCrLf & _
            "        <tfoot>" & vbCrLf & _
            "            <tr>" & vbCrLf & _
            "                <td colspan=""2"">" & vbCrLf & _
            "                    "))
        Dim saveButton As Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Back navigates to fund.aspx in the browser, so it skips validation and the server.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                    <input type=""button"" value=""Back"" onclick=""self.location='fund.aspx'"" class=""button"" />" & vbCrLf & _
            "                </td>" & vbCrLf & _
            "            </tr>" & vbCrLf & _
            "        </tfoot>" & vbCrLf & _
            "    </table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_fundsetup_aspx)
        ' Set during tree building, before the master loads; "headContent" and "mainContent" must
        ' match placeholders in iFund.master.
        __ctrl.MasterPageFile = "~/myFund/iFund.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The head area gets only a line break; the form itself goes into "mainContent".
        Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The control tree is built before the dependencies are registered and before request
        ' validation is enabled.
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' After this call, form, query string and cookie values are checked for markup-like input
        ' when they are first read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 2005575385
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Serves the Expense/Fees mapping setup page, where the user pairs an expense type with a fees
' item and sees the existing mappings in a paged grid. The constructor records the virtual path
' and, on the first construction only, builds the shared dependency list. FrameworkInitialize
' builds the tree, which registers two content templates for the master page. Each __BuildControl
' function creates one control, stores it in the matching inherited field so inherited handlers
' can reach it, and returns it so the template adds it in markup order. Save, row delete and
' paging are routed to the inherited btnSave_Click, grd_Delete and grd_PageIndexChanging, and the
' grid's two text columns render values through FieldNames helpers when the grid is data-bound.
Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_setups_expfeesmap_aspx
    Inherits myFinance_Setups_ExpFeesMap
    Implements System.Web.SessionState.IRequiresSessionState, IHttpHandler

    ''' <summary>
    ''' Shared across instances; the first construction fills the resource and dependency fields and
    ''' sets this flag, so later constructions reuse those values.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/ExpFeesMap.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' The upper bound is 3, so the array holds four paths: the page, the master page and
            ' the two code files.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Setups/ExpFeesMap.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Setups/ExpFeesMap.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Applied in seconds on every construction, not just the first.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim field As New HiddenField()
        ' The control is stored in the inherited field before it is set up, so code in the base
        ' class reads this same instance after the tree is built.
        hdnID = field
        field.TemplateControl = Me
        field.ID = "hdnID"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hidden As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim lbl As New Label()
        lbTable = lbl
        lbl.TemplateControl = Me
        ' The skin from the page's style sheet theme is applied before ID and Text are set, so the
        ' values set below take precedence over the skin.
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lbTable"
        lbl.Text = "Expense/Fees Mapping"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim lbl As New Label()
        lblinform = lbl
        lbl.TemplateControl = Me
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lblinform"
        lbl.Text = "Columns marked (*) are Required"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblItem() As Label
        Dim lbl As New Label()
        lblItem = lbl
        lbl.TemplateControl = Me
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lblItem"
        lbl.Text = "Expense Type"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldopExpenseType() As DropDownList
        Dim list As New DropDownList()
        dopExpenseType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopExpenseType"
        ' Items already in the list are kept when data is bound again, so rebinding without
        ' clearing the list adds each item a second time.
        list.AppendDataBoundItems = True
        ' The bound data must expose ExpenseType and ExpenseTypeID fields, or binding throws.
        list.DataTextField = "ExpenseType"
        list.DataValueField = "ExpenseTypeID"
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator4 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator4"
        ' Refers to the drop-down by ID, which must match the ID set in
        ' __BuildControldopExpenseType within the same naming container.
        validator.ControlToValidate = "dopExpenseType"
        validator.ErrorMessage = "Required"
        ' This is the same group as btnSave and RequiredFieldValidator2, so these checks run only
        ' when Save is clicked and are bypassed by the Cancel button.
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        ' The child literal becomes the validator's Text, so "*" shows beside the field, while
        ' ErrorMessage is what a validation summary would list.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblDescr() As Label
        Dim lbl As New Label()
        lblDescr = lbl
        lbl.TemplateControl = Me
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lblDescr"
        lbl.Text = "Match to"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldopFeesItem() As DropDownList
        Dim list As New DropDownList()
        dopFeesItem = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dopFeesItem"
        list.AppendDataBoundItems = True
        list.DataTextField = "ItemName"
        list.DataValueField = "FeesItemID"
        ' Changing the selection does not post back; the value is sent only when the form is
        ' submitted, for example by Save.
        list.AutoPostBack = False
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim validator As New RequiredFieldValidator()
        RequiredFieldValidator2 = validator
        validator.TemplateControl = Me
        validator.ApplyStyleSheetSkin(Me)
        validator.ID = "RequiredFieldValidator2"
        validator.ControlToValidate = "dopFeesItem"
        validator.ErrorMessage = "RequiredFieldValidator"
        validator.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = validator
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim btn As New Button()
        btnSave = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnSave"
        btn.Text = "Save"
        btn.CssClass = "button"
        btn.ValidationGroup = "Validator"
        ' Clicking runs validation for group "Validator" on both client and server before
        ' btnSave_Click is raised, and the server result is available through Page.IsValid.
        AddHandler btn.Click, AddressOf btnSave_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As DataBoundLiteralControl
        ' Holds two static strings and one data-bound slot, rendered as static 0, bound 0, static
        ' 1, so the value appears between the two runs of whitespace.
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control5
        Return literal
    End Function

    ''' <summary>
    ''' Runs on each row's DataBinding; the binding container is the grid row whose data item Eval
    ''' reads.
    ''' </summary>
    Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' Eval reads "ExpenseType" from the current row's data item, the value goes through
        ' FieldNames.ExpenseType, and the result is formatted with the current culture; a Nothing
        ' result renders as no text.
        target.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.ExpenseType(MyBase.Eval("ExpenseType")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control5()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        ' No extract method is passed, so this column only displays values and supplies none for
        ' two-way binding.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "Expense Type"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control8
        Return literal
    End Function

    Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' Works like the expense column but reads "FeesItem" through FieldNames.FeesItem; the data
        ' item must expose a FeesItem field, or Eval throws.
        target.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.FeesItem(MyBase.Eval("FeesItem")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control8()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7), Nothing)
        field.HeaderText = "Fees Item"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        ' Each row gets its own copy of this link, and the ID stays unique because every grid row
        ' is a separate naming container.
        link.ID = "lbtnDelete"
        ' If the user cancels the browser dialog, confirm returns false and the postback is
        ' stopped.
        link.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' The "Delete" command name makes the GridView raise RowDeleting for the clicked row,
        ' which is handled by grd_Delete.
        link.CommandName = "Delete"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim link As LinkButton = __BuildControl__control11()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        ' Columns are added in display order: expense type, fees item, delete.
        Dim expenseField As TemplateField = __BuildControl__control3()
        __ctrl.Add(expenseField)
        Dim feesField As TemplateField = __BuildControl__control6()
        __ctrl.Add(feesField)
        Dim deleteField As TemplateField = __BuildControl__control9()
        __ctrl.Add(deleteField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim grid As New GridView()
        grd = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grd"
        ' With automatic columns off, only the three template columns are shown.
        grid.AutoGenerateColumns = False
        Dim keyNames(1) As String
        keyNames(0) = "SchoolID"
        keyNames(1) = "ExpenseType"
        ' Each row's DataKey holds SchoolID and ExpenseType, which grd_Delete can read through the
        ' event's Keys or the grid's DataKeys; the bound data must contain both fields.
        grid.DataKeyNames = keyNames
        grid.AllowPaging = True
        ' Rows are shown 25 per page; for example, 60 mappings give pages of 25, 25 and 10.
        grid.PageSize = 25
        __BuildControl__control2(grid.Columns)
        AddHandler grid.RowDeleting, AddressOf grd_Delete
        ' When paging without a data source control, the GridView throws if PageIndexChanging has
        ' no handler, so this wiring is required.
        AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""4"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""4"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim itemLabel As Label = __BuildControllblItem()
        parser.AddParsedSubObject(itemLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                     "))
        Dim expenseList As DropDownList = __BuildControldopExpenseType()
        parser.AddParsedSubObject(expenseList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
        Dim expenseValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(expenseValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            " & vbCrLf & "                <td>"))
        Dim descrLabel As Label = __BuildControllblDescr()
        parser.AddParsedSubObject(descrLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim feesList As DropDownList = __BuildControldopFeesItem()
        parser.AddParsedSubObject(feesList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim feesValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(feesValidator)
        ' Literal text taken by offset and length from the string resource sits between the fees
        ' validator and the Save button.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(68315, 292, True))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates to default.aspx in the browser, so it posts
        ' nothing and runs no validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_expfeesmap_aspx)
        ' Restores the browser's scroll position after a postback, such as a delete or page change
        ' in the grid below the form.
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        ' Both placeholder names must exist as ContentPlaceHolder IDs in Finance.master; the
        ' templates are built only when the master page instantiates them.
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        ' All inherited control fields are assigned during this call, and the resource pointer set
        ' on the line before must already be in place for the resource literal in the mainContent
        ' template.
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1527255927
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' Delegates to the base page handler, whose life cycle starts with FrameworkInitialize
        ' above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

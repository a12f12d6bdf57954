' Builds at run time the control tree of the expense-type setup page: a form with a required text
' box and a Save button, followed by a paged grid that lists expense types with edit links and
' delete buttons. FrameworkInitialize calls __BuildControlTree, which sets the master page and
' registers two content templates. When those templates are instantiated, they call the
' __BuildControl helpers that create each control, store it in the inherited field of the same
' name and attach events to handler methods inherited from myFinance_Setups_ExpenseTypes. The
' shared fields hold the file dependency list, which is built once and then reused by every later
' instance.
Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_setups_expensetypes_aspx
    Inherits Global.myFinance_Setups_ExpenseTypes
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Set by the first constructor call so that later page instances skip rebuilding the
    ''' dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Wrapped form of the four dependency paths, passed to AddWrappedFileDependencies on every
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/ExpenseTypes.aspx"
        ' The array is declared with upper bound 3, so it holds four paths, indices 0 through 3.
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/myFinance/Setups/ExpenseTypes.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Setups/ExpenseTypes.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Runs on every construction, not only the first, so each request to this page gets the
        ' raised timeout; the library measures this value in seconds.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Creates the hidden field for the head content. Unlike the other controls it calls no
    ''' ApplyStyleSheetSkin, so no theme skin is applied to it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The whitespace literals reproduce the markup layout around each control, so the rendered
        ' HTML keeps the same line breaks.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hidden As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Expense Types Setup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTitle() As Label
        Dim ctrl As New Label()
        lbTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTitle"
        ctrl.Text = "Expense Type:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtType() As TextBox
        Dim ctrl As New TextBox()
        txtType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtType"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' The validator and btnSave share the ValidationGroup "Validator", so clicking Save checks
    ''' only this validator. An empty txtType makes the group invalid, and the Save postback is
    ''' blocked or reported invalid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ControlToValidate = "txtType"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        ' The "*" child literal becomes the validator's displayed text, so the user sees an
        ' asterisk next to the box while ErrorMessage keeps the longer text.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        ' btnSave_Click comes from the base class. It runs on postback only after validation of
        ' the "Validator" group has been performed.
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As BoundField
        Dim field As New BoundField()
        field.DataField = "ExpenseTypeID"
        field.HeaderText = "ID"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As BoundField
        Dim field As New BoundField()
        field.DataField = "ExpenseType"
        field.HeaderText = "Expense Type"
        Return field
    End Function

    ''' <summary>
    ''' Creates a literal with three static strings and two bound slots, rendered interleaved as
    ''' static0, bound0, static1, bound1, static2. For example, SchoolID 7 and ExpenseTypeID 12 give
    ''' an anchor to ExpenseTypes.aspx?sID=7&amp;ID=12 wrapping the edit icon.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                <a href=""ExpenseTypes.aspx?sID=")
        ctrl.SetStaticString(1, "&ID=")
        ctrl.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control7
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs once for each grid row during data binding and fills the two bound slots of the edit
    ''' link. Eval reads the columns SchoolID and ExpenseTypeID from the current data item, so the
    ''' bound data must expose both columns.
    ''' </summary>
    Public Sub __DataBind__control7(sender As Object, e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ExpenseTypeID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As Control)
        Dim link As DataBoundLiteralControl = __BuildControl__control7()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(link)
    End Sub

    ''' <summary>
    ''' CompiledBindableTemplateBuilder calls __BuildControl__control6 once for each row, so every
    ''' row gets its own edit-link literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' The browser confirm dialog returns false when the user cancels, which stops the postback
        ' and so the delete.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' The GridView turns a "Delete" command from a button inside a row into its RowDeleting
        ' event, which is handled by grd_Delete.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control10()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' Adds the columns in display order: ID, Expense Type, the edit link and the delete button.
    ''' Reordering these Add calls reorders the grid's columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As DataControlFieldCollection)
        Dim idField As BoundField = __BuildControl__control3()
        __ctrl.Add(idField)
        Dim typeField As BoundField = __BuildControl__control4()
        __ctrl.Add(typeField)
        Dim editField As TemplateField = __BuildControl__control5()
        __ctrl.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control8()
        __ctrl.Add(deleteField)
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is off, so only the four columns built in __BuildControl__control2
    ''' appear, whatever the data source holds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ctrl.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "ExpenseTypeID"
        ' With ExpenseTypeID as the data key, handlers such as grd_Delete can read the row's ID
        ' from DataKeys by row index without a visible key control.
        ctrl.DataKeyNames = keyNames
        ctrl.AllowPaging = True
        ' With paging on and 25 rows per page, a data source of 60 rows shows as three pages of
        ' 25, 25 and 10. Page changes raise PageIndexChanging, which is handled by
        ' grd_PageIndexChanging.
        ctrl.PageSize = 25
        __BuildControl__control2(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        ' grd_OnRow runs as each row is created, including header and pager rows, before data
        ' binding fills them.
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
        Return ctrl
    End Function

    ''' <summary>
    ''' Lays out the main content. The heading and instruction labels go in the thead, the type
    ''' label, text box and validator in the tbody, and Save plus a plain HTML Cancel button in the
    ''' tfoot. The grid follows after the table.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim titleLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim typeBox As TextBox = __BuildControltxtType()
        parser.AddParsedSubObject(typeBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim typeValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(typeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' The Cancel input is a client-side button, not a server control, so it navigates to
        ' default.aspx without a postback or validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The "headContent" and "mainContent" names must match ContentPlaceHolder IDs in
    ''' Finance.master for the templates to be placed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As myfinance_setups_expensetypes_aspx)
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        ' Culture is set before the content templates are registered, so culture-sensitive
        ' formatting such as the CurrentCulture conversions in __DataBind__control7 uses the
        ' initialized culture.
        Me.InitializeCulture()
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Order matters: the base setup runs first, then the control tree is built, then the file
    ''' dependencies are attached. Request validation is enabled last, so request collections are
    ''' checked for dangerous input when they are read.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value that the page framework reads as this page type's hash. It holds no
    ''' logic and should not be changed casually.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 453907563
    End Function

    ''' <summary>
    ''' Hands the request to the base page, which runs the page life cycle, including
    ''' FrameworkInitialize and the event handlers wired above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

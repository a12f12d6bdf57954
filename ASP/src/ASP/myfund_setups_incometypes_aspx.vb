' Builds the complete control tree of the Income Types setup page on top of its base page class.
' It creates a form with a required income-type text box and a Save button, followed by a paged
' grid of income types with edit links and delete buttons. FrameworkInitialize sets the master
' page and registers two content templates whose builder methods create the controls. Each builder
' stores the new control in a page field, so the base class can use them. The file-dependency list
' is shared by all instances and is built only by the first constructor.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Serves requests directly as an HTTP handler and adds only control construction to the base
    ''' page's behaviour.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myfund_setups_incometypes_aspx
        Inherits myFund_Setups_IncomeTypes
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the dependency list is computed once per application
        ''' domain instead of once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list produced by the first constructor. FrameworkInitialize
        ''' hands it back to the base class for every instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFund/Setups/IncomeTypes.aspx"
            ' Only the first construction fills the shared list. Later instances reuse it
            ' unchanged.
            If Not __initialized Then
                ' VB array bounds are inclusive, so Dim dependencies(3) holds four entries,
                ' indexes 0 to 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Setups/IncomeTypes.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Setups/IncomeTypes.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction, unlike the dependency setup above it.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlhdnID() As HiddenField
            Dim field As New HiddenField()
            ' Assigning the page field lets base-class code reach the hidden field after the
            ' template runs. The same pattern repeats in every builder that sets a field.
            hdnID = field
            field.TemplateControl = Me
            field.ID = "hdnID"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The content template passes in its container. Sub-objects added here become its
            ' children in this order: whitespace, the hidden field, then whitespace.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControllbTable() As Label
            Dim label As New Label()
            lbTable = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "Other Income Types Setup"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblinform() As Label
            Dim label As New Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            label.Text = "Columns marked (*) are Required"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllbTitle() As Label
            Dim label As New Label()
            lbTitle = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTitle"
            label.Text = "Income Type:"
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtType() As TextBox
            Dim textBox As New TextBox()
            txtType = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtType"
            textBox.Width = New Unit(200.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ErrorMessage = "RequiredFieldValidator"
            ' Points at the text box by its ID "txtType", so that ID and this string must stay in
            ' sync.
            validator.ControlToValidate = "txtType"
            ' Shares the "Validator" group with btnSave, so only Save checks that the text box is
            ' filled. The delete link buttons are in the default group and are not blocked by an
            ' empty box.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The literal child becomes the validator's displayed text, so a "*" appears beside
            ' the box. ErrorMessage is kept for validation summaries.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnSave() As Button
            Dim button As New Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.Text = "Save"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            ' Wires the click to btnSave_Click in the base class. Because of the validation group,
            ' the handler runs after "Validator" group validation has been performed.
            AddHandler button.Click, AddressOf btnSave_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlTypeIDField() As BoundField
            Dim field As New BoundField()
            field.DataField = "TypeID"
            field.HeaderText = "ID"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlTypeField() As BoundField
            Dim field As New BoundField()
            field.DataField = "Type"
            field.HeaderText = "Payment Type"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlEditLink() As DataBoundLiteralControl
            ' Declares three static strings and two data-bound strings. When rendered, they
            ' interleave as static0, bound0, static1, bound1, static2.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                <a href=""IncomeTypes.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            ' Closes the href attribute and adds the pencil image inside the anchor.
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBindEditLink
            Return literal
        End Function

        ''' <summary>
        ''' Fills the two bound slots of the edit link for each grid row. For example, SchoolID 7
        ''' and TypeID 12 produce href "IncomeTypes.aspx?sID=7&amp;ID=12".
        ''' </summary>
        Public Sub __DataBindEditLink(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
            ' Eval resolves against the current row's data item during row data binding. Missing
            ' columns would raise an error here.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("TypeID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlEditTemplate(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControlEditLink()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlEditField() As TemplateField
            Dim field As New TemplateField()
            ' The row template is rebuilt by __BuildControlEditTemplate for each grid row. Nothing
            ' is passed for value extraction, so no two-way binding is done.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlEditTemplate), Nothing)
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlDeleteButton() As LinkButton
            Dim button As New LinkButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnDelete"
            ' If the user cancels the browser confirmation, confirm returns false and the postback
            ' is suppressed, so no delete reaches the server.
            button.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The command name "Delete" makes the GridView raise RowDeleting for the row, which is
            ' handled by grd_Delete.
            button.CommandName = "Delete"
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlDeleteTemplate(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim button As LinkButton = __BuildControlDeleteButton()
            parser.AddParsedSubObject(button)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlDeleteField() As TemplateField
            Dim field As New TemplateField()
            ' Each row receives its own delete button through __BuildControlDeleteTemplate.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlDeleteTemplate), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlColumns(ByVal __ctrl As DataControlFieldCollection)
            ' Columns are added in display order: ID, Payment Type, the edit link, then delete.
            Dim idField As BoundField = __BuildControlTypeIDField()
            __ctrl.Add(idField)
            Dim typeField As BoundField = __BuildControlTypeField()
            __ctrl.Add(typeField)
            Dim editField As TemplateField = __BuildControlEditField()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControlDeleteField()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Only the four columns defined in __BuildControlColumns are shown. Other data fields
            ' are not turned into columns.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "TypeID"
            ' Keys each row by TypeID, so the delete handler can read the row's key through
            ' DataKeys.
            grid.DataKeyNames = keyNames
            grid.AllowPaging = True
            ' Shows 25 rows per page. Page changes raise PageIndexChanging, which
            ' grd_PageIndexChanging must handle for paging to advance.
            grid.PageSize = 25
            __BuildControlColumns(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return grid
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Literal markup and controls are appended strictly in sequence. Reordering these
            ' calls would move controls outside their table cells.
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
            Dim validator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(validator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is plain HTML and navigates to default.aspx on the client, so it
            ' never posts back or triggers validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_incometypes_aspx)
            ' The master page must be set during FrameworkInitialize, before the page's PreInit
            ' stage ends, or setting it would throw.
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in the
            ' master page, which instantiates these templates.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, so the page is ready before its tree and master
            ' page are set up.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Registers the shared list built by the first constructor.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query string and cookie values, so potentially
            ' dangerous input raises an error when it is read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for every instance of this page type.
            Return 453907563
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Delegates the whole request lifecycle to the base page.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

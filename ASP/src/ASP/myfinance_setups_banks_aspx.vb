' Builds the bank-setup page's control tree under the Finance master page. The head content area
' gets a script manager and a hidden ID field. The main content area gets a form for name,
' telephone and address, a Save button, and a grid of banks with per-row edit links and delete
' buttons. FrameworkInitialize calls __BuildControlTree, which registers one builder per content
' area; each builder calls small factory functions that create one control, store it in the
' matching inherited field and return it for insertion in document order. Save clicks, row deletes
' and row creation are wired to handlers in the base class, while shared fields hold the file
' dependency list.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_banks_aspx
        Inherits Global.myFinance_Setups_Banks
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor that runs, so the dependency array is built once and every
        ''' later instance reuses the shared values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize; the constructor only ever
        ''' sets it to Nothing.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page, master and code files this page depends on, added to each
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the shared check, because the virtual path belongs to
            ' each page object.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/Banks.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) gives four slots, indices 0 to 3, one per path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/Banks.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Setups/Banks.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction; HttpServerUtility.ScriptTimeout is measured in
            ' seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ' Each factory assigns the new control to its inherited field before returning it, so
            ' code-behind can reach the control by name once the tree exists.
            ScriptManager1 = manager
            manager.TemplateControl = Me
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim hiddenId As New HiddenField()
            hdnID = hiddenId
            hiddenId.TemplateControl = Me
            hiddenId.ID = "hdnID"
            Return hiddenId
        End Function

        ''' <summary>
        ''' Fills the master's headContent area; the literals only carry line breaks and indentation
        ''' around the script manager and the hidden field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim manager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenId As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim tableLabel As New Label()
            lbTable = tableLabel
            tableLabel.TemplateControl = Me
            ' The theme skin is applied before ID and Text are set, so the explicit values below
            ' take precedence over the skin.
            tableLabel.ApplyStyleSheetSkin(Me)
            tableLabel.ID = "lbTable"
            tableLabel.Text = "Banks Setup"
            Return tableLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim informLabel As New Label()
            lblinform = informLabel
            informLabel.TemplateControl = Me
            informLabel.ApplyStyleSheetSkin(Me)
            informLabel.ID = "lblinform"
            informLabel.Text = "Columns marked (*) are Required"
            Return informLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblName() As Label
            Dim nameLabel As New Label()
            lblName = nameLabel
            nameLabel.TemplateControl = Me
            nameLabel.ApplyStyleSheetSkin(Me)
            nameLabel.ID = "lblName"
            nameLabel.Text = "Name"
            Return nameLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim nameBox As New TextBox()
            txtName = nameBox
            nameBox.TemplateControl = Me
            nameBox.ApplyStyleSheetSkin(Me)
            nameBox.ID = "txtName"
            ' The name, telephone and address boxes all use this 300-pixel width, so the input
            ' column lines up.
            nameBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return nameBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' Refers to the name box by its ID string, so changing txtName's ID without changing
            ' this line silently breaks the check.
            validator.ControlToValidate = "txtName"
            validator.ErrorMessage = "Required"
            ' Shares its group with btnSave, so only that button triggers this check; the "*"
            ' literal added below is what appears beside the empty box, while ErrorMessage is the
            ' longer text.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblSponsor() As Label
            ' Labels the telephone box; code-behind reaches it through the lblSponsor field.
            Dim telephoneLabel As New Label()
            lblSponsor = telephoneLabel
            telephoneLabel.TemplateControl = Me
            telephoneLabel.ApplyStyleSheetSkin(Me)
            telephoneLabel.ID = "lblSponsor"
            telephoneLabel.Text = "Telephone"
            Return telephoneLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTelephone() As TextBox
            Dim telephoneBox As New TextBox()
            txtTelephone = telephoneBox
            telephoneBox.TemplateControl = Me
            telephoneBox.ApplyStyleSheetSkin(Me)
            telephoneBox.ID = "txtTelephone"
            telephoneBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return telephoneBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblSponsorAddress() As Label
            Dim addressLabel As New Label()
            lblSponsorAddress = addressLabel
            addressLabel.TemplateControl = Me
            addressLabel.ApplyStyleSheetSkin(Me)
            addressLabel.ID = "lblSponsorAddress"
            addressLabel.Text = "Address"
            Return addressLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress() As TextBox
            Dim addressBox As New TextBox()
            txtAddress = addressBox
            addressBox.TemplateControl = Me
            addressBox.ApplyStyleSheetSkin(Me)
            addressBox.ID = "txtAddress"
            addressBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return addressBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim saveButton As New Button()
            btnSave = saveButton
            saveButton.TemplateControl = Me
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "btnSave"
            saveButton.Text = "Save"
            saveButton.CssClass = "button"
            saveButton.ValidationGroup = "Validator"
            ' Because the button carries the Validator group, that group is validated before
            ' btnSave_Click runs.
            AddHandler saveButton.Click, AddressOf btnSave_Click
            Return saveButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            ' Bound columns read BankName, Tel and Address from each data item, so these names
            ' must match properties of whatever is bound to grd.
            Dim field As New BoundField()
            field.DataField = "BankName"
            field.HeaderText = "Bank Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim field As New BoundField()
            field.DataField = "Tel"
            field.HeaderText = "Telephone"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As BoundField
            Dim field As New BoundField()
            field.DataField = "Address"
            field.HeaderText = "Address"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As DataBoundLiteralControl
            ' Three static and two bound strings render interleaved as static0, bound0, static1,
            ' bound1, static2, producing one edit link per row.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                <a href=""Banks.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control8
            Return literal
        End Function

        ''' <summary>
        ''' Runs when each row binds; Eval reads the item currently being bound. With SchoolID S1
        ''' and BankID B7 the link renders as Banks.aspx?sID=S1&amp;ID=B7, and values are formatted
        ''' with the current culture.
        ''' </summary>
        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("BankID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control8()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As TemplateField
            Dim field As New TemplateField()
            ' The template builder calls __BuildControl__control7 once per row, so every row gets
            ' its own literal and DataBinding handler.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LinkButton
            Dim deleteButton As New LinkButton()
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "lbtnDelete"
            ' If the user cancels the confirm dialog, the false return stops the postback and no
            ' delete occurs.
            deleteButton.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' CommandName Delete makes the grid raise RowDeleting for the row containing this
            ' button, which grd_Delete handles.
            deleteButton.CommandName = "Delete"
            Dim parser As IParserAccessor = deleteButton
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return deleteButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control11()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            ' Uses the same per-row template pattern as the edit column; each row's lbtnDelete
            ' sits inside its own grid row, which is a naming container, so the repeated ID stays
            ' unique.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control3()
            __ctrl.Add(nameField)
            Dim telField As BoundField = __BuildControl__control4()
            __ctrl.Add(telField)
            Dim addressField As BoundField = __BuildControl__control5()
            __ctrl.Add(addressField)
            Dim editField As TemplateField = __BuildControl__control6()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control9()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' With automatic columns off, only the five columns added below are shown.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "BankID"
            ' DataKeyNames keeps each row's BankID, so the delete handler can look up the key from
            ' the row index alone.
            grid.DataKeyNames = keyNames
            __BuildControl__control2(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            ' RowCreated fires for every row type, header and footer included, each time the grid
            ' creates rows.
            AddHandler grid.RowCreated, AddressOf grd_OnRow
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim nameLabel As Label = __BuildControllblName()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
            Dim validator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(validator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim telephoneLabel As Label = __BuildControllblSponsor()
            parser.AddParsedSubObject(telephoneLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim telephoneBox As TextBox = __BuildControltxtTelephone()
            parser.AddParsedSubObject(telephoneBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>         " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim addressLabel As Label = __BuildControllblSponsorAddress()
            parser.AddParsedSubObject(addressLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim addressBox As TextBox = __BuildControltxtAddress()
            parser.AddParsedSubObject(addressBox)
            ' The markup between the address box and the Save button is read from the page's
            ' string resource, so the resource pointer must already be set when this runs.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(66605, 284, True))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates to default.aspx in the browser, so it
            ' skips validation and posts nothing back.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_banks_aspx)
            ' The master file and content templates are registered while the tree is built;
            ' headContent and mainContent must match placeholder IDs in Finance.master.
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' Only whitespace literals are added directly to the page; all visible content comes
            ' from the two templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before the tree is built because the resource-based literal in mainContent reads
            ' through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Constant that identifies this page type to the framework, which mixes it into
            ' view-state checks.
            Return -1324479356
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base handler, which runs the full page life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the Scholarship Setup page as a content page of the finance master page, with an entry
' form for name, sponsor, sponsor address and description, a Save button, and a grid that lists
' scholarships with edit links and delete buttons. FrameworkInitialize drives construction: it
' hooks the string resource, then __BuildControlTree registers two content templates whose builder
' methods call one small factory per control. Each factory also stores its control in a page
' field, so the inherited handlers (btnSave_Click, grd_Delete, grd_OnRow) can read the form and
' grid. Shared fields cache the string resource and file dependencies after the first
' construction.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Request handler for Scholarships.aspx; all page logic and event handlers come from the
    ''' inherited myFinance_Setups_Scholarships class, and this class only builds the control tree
    ''' and wires events to them.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_scholarships_aspx
        Inherits Global.myFinance_Setups_Scholarships
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set after the first construction so the resource read and dependency wrapping run once
        ''' per application domain rather than per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's embedded string resource; FrameworkInitialize hands it to the base page
        ''' so resource-based literals can be cut from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the markup and code files the page depends on, attached to every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs for every request; only the block guarded by __initialized is one-time, while the
        ''' virtual path and script timeout are applied each time.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/Scholarships.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An array sized with upper bound 3 holds four entries: the page markup, the
                ' master page, and the code files of both.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/Scholarships.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Setups/Scholarships.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so this very large value effectively removes the
            ' request time limit for this page.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The ScriptManager is placed in the head content and stored in the ScriptManager1 field
        ''' for the base class.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.TemplateControl = Me
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        ''' <summary>
        ''' Hidden field hdnID carries a value across postbacks; it is stored in a page field so the
        ''' code-behind can set or read it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim hidden As New HiddenField()
            hdnID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnID"
            Return hidden
        End Function

        ''' <summary>
        ''' Fills the master page's "headContent" placeholder: whitespace, the ScriptManager,
        ''' whitespace, the hidden field, in that order.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim manager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Title label of the form's header row; like every factory here, it assigns the control to
        ''' its page field before returning it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim label As New Label()
            lbTable = label
            label.TemplateControl = Me
            ' The theme skin is applied before ID and Text are set, so the explicit values below
            ' win over any skin defaults.
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            label.Text = "Scholarship Setup"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim label As New Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            label.Text = "Columns marked (*) are Required"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblName() As Label
            Dim label As New Label()
            lblName = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblName"
            label.Text = "Scholarship Name"
            Return label
        End Function

        ''' <summary>
        ''' Name input; its ID must stay "txtName" because RequiredFieldValidator2 finds it by that
        ''' string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim textBox As New TextBox()
            txtName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtName"
            textBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return textBox
        End Function

        ''' <summary>
        ''' Blocks Save when the name box is empty or whitespace, showing "*" in place and
        ''' "Required" as the summary message.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' ControlToValidate is resolved by ID within the same naming container, so renaming
            ' the text box without updating this string throws at runtime.
            validator.ControlToValidate = "txtName"
            validator.ErrorMessage = "Required"
            ' The group name matches btnSave's, so only Save triggers this check; controls outside
            ' the group are not blocked by it.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The literal child "*" becomes the validator's in-place text, while ErrorMessage is
            ' what a validation summary would show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblSponsor() As Label
            Dim label As New Label()
            lblSponsor = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblSponsor"
            label.Text = "Sponsored By"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSponsor() As TextBox
            Dim textBox As New TextBox()
            txtSponsor = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSponsor"
            textBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return textBox
        End Function

        ''' <summary>
        ''' Same rule as the name validator, applied to the sponsor box; address and description
        ''' have no validators and may be left empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator3 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            validator.ControlToValidate = "txtSponsor"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblSponsorAddress() As Label
            Dim label As New Label()
            lblSponsorAddress = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblSponsorAddress"
            label.Text = "Sponsor Address"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSponsorAddress() As TextBox
            Dim textBox As New TextBox()
            txtSponsorAddress = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSponsorAddress"
            textBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblDescr() As Label
            Dim label As New Label()
            lblDescr = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblDescr"
            label.Text = "Description"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDescr() As TextBox
            Dim textBox As New TextBox()
            txtDescr = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtDescr"
            textBox.Width = New Unit(300.0R, UnitType.Pixel)
            Return textBox
        End Function

        ''' <summary>
        ''' The Save button posts back and raises btnSave_Click on the base class, but only after
        ''' the "Validator" group passes on the client and, when the handler checks it, on the
        ''' server.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim button As New Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.Text = "Save"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            ' Wiring the handler here replaces an AutoEventWireup link; removing it leaves Save
            ' posting back with no effect.
            AddHandler button.Click, AddressOf Me.btnSave_Click
            Return button
        End Function

        ''' <summary>
        ''' First grid column; the data source bound in the code-behind must expose a "Name" field,
        ''' or BoundField throws during data binding, as do the three columns after it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            Dim field As New BoundField()
            field.DataField = "Name"
            field.HeaderText = "Scholarship Name"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim field As New BoundField()
            field.DataField = "Sponsor"
            field.HeaderText = "Sponsored By"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As BoundField
            Dim field As New BoundField()
            field.DataField = "SponsorAddress"
            field.HeaderText = "Sponsor Address"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Description"
            Return field
        End Function

        ''' <summary>
        ''' Edit link rendered in each grid row, pointing back to this page with the row's school
        ''' and scholarship IDs in the query string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' Three static pieces and two bound pieces, rendered interleaved as static0, bound0,
            ' static1, bound1, static2.
            Dim literal As New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            ' Example: SchoolID 5 and ScholarshipID 12 render as href
            ' "Scholarships.aspx?sID=5&ID=12" wrapping the pencil image.
            literal.SetStaticString(0, vbCrLf & "                <a href=""Scholarships.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control9
            Return literal
        End Function

        ''' <summary>
        ''' Runs on each row's DataBinding; Eval reads from the row's current data item, so it only
        ''' works while the grid is binding.
        ''' </summary>
        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
            ' A null or DBNull SchoolID converts to an empty string, giving "sID=&ID=..." rather
            ' than an exception.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ScholarshipID"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item template body for the Edit column: just the data-bound link literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Template column holding the edit link; the Nothing extractor means it supports one-way
        ''' display only, with no values pushed back on update.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            ' The builder calls __BuildControl__control8 once per row, so each row gets its own
            ' literal and DataBinding handler.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' Delete button for each row; it is not stored in a page field because one instance exists
        ''' per row, not per page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LinkButton
            Dim linkButton As New LinkButton()
            linkButton.TemplateControl = Me
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "lbtnDelete"
            ' If the user cancels the confirm dialog the script returns false and the postback
            ' never happens.
            linkButton.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The "Delete" command name makes the GridView raise RowDeleting for the row, which
            ' lands in grd_Delete.
            linkButton.CommandName = "Delete"
            Dim parser As IParserAccessor = linkButton
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return linkButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim linkButton As LinkButton = __BuildControl__control12()
            parser.AddParsedSubObject(linkButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Template column whose per-row body is built by __BuildControl__control11 around the
        ''' delete button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Column order here is display order: four text columns, then Edit, then Delete.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal columns As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control3()
            columns.Add(nameField)
            Dim sponsorField As BoundField = __BuildControl__control4()
            columns.Add(sponsorField)
            Dim sponsorAddressField As BoundField = __BuildControl__control5()
            columns.Add(sponsorAddressField)
            Dim descrField As BoundField = __BuildControl__control6()
            columns.Add(descrField)
            Dim editField As TemplateField = __BuildControl__control7()
            columns.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control10()
            columns.Add(deleteField)
        End Sub

        ''' <summary>
        ''' Listing grid; stored in the grd field so the code-behind can bind it and read DataKeys.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Turned off so only the six declared columns appear, rather than one per source
            ' field.
            grid.AutoGenerateColumns = False
            ' ScholarshipID is kept as the row key, which lets grd_Delete take the deleted row's
            ' ID from the DataKeys or the event's Keys instead of a visible cell.
            Dim keyNames(0) As String
            keyNames(0) = "ScholarshipID"
            grid.DataKeyNames = keyNames
            __BuildControl__control2(grid.Columns)
            ' RowDeleting must be handled; a GridView with no data source control throws if Delete
            ' is clicked and no handler is attached.
            AddHandler grid.RowDeleting, AddressOf Me.grd_Delete
            ' RowCreated fires for every row type, including header and footer, both on binding
            ' and when rows are rebuilt from view state on postback.
            AddHandler grid.RowCreated, AddressOf Me.grd_OnRow
            Return grid
        End Function

        ''' <summary>
        ''' Fills the "mainContent" placeholder: the form table with labels, inputs and validators,
        ''' then the Save and Cancel buttons, then the grid below.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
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
            Dim nameTextBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameTextBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
            Dim nameValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim sponsorLabel As Label = __BuildControllblSponsor()
            parser.AddParsedSubObject(sponsorLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sponsorTextBox As TextBox = __BuildControltxtSponsor()
            parser.AddParsedSubObject(sponsorTextBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
            Dim sponsorValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(sponsorValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>         " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim sponsorAddressLabel As Label = __BuildControllblSponsorAddress()
            parser.AddParsedSubObject(sponsorAddressLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sponsorAddressTextBox As TextBox = __BuildControltxtSponsorAddress()
            parser.AddParsedSubObject(sponsorAddressTextBox)
            parser.AddParsedSubObject(New LiteralControl("                  " & vbCrLf & "               </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim descrLabel As Label = __BuildControllblDescr()
            parser.AddParsedSubObject(descrLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descrTextBox As TextBox = __BuildControltxtDescr()
            parser.AddParsedSubObject(descrTextBox)
            ' Inserts a fixed block of markup read from the shared string resource by offset and
            ' length; it depends on the resource pointer set in FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(73610, 273, True))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is plain HTML, so it navigates to default.aspx on the client
            ' without a postback or validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page before any content is added, since content templates only render
        ''' through the master's matching placeholders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myfinance_setups_scholarships_aspx)
            page.MasterPageFile = "~/myFinance/Finance.master"
            page.Title = "Untitled Page"
            ' Called before controls are created so the thread culture is set before any
            ' culture-sensitive conversion, such as those in __DataBind__control9.
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in
            ' Finance.master, or the page fails to load.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Entry point for building the page's control tree, called once per instance before the
        ''' page lifecycle events.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before __BuildControlTree, because the resource-based literal in the
            ' main content reads from this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request's form, query string and cookies for request validation, which
            ' runs when those collections are first read.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' The fixed value identifies this page type to the framework; it is the same for every
        ''' instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 953705286
        End Function

        ''' <summary>
        ''' Passes straight to the base page, which runs the full lifecycle and the handlers wired
        ''' above.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

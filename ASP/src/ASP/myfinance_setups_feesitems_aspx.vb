' Builds the control tree for the fees-items setup page, which runs inside the Finance master page
' and inherits its event handlers from myFinance_Setups_FeesItems. FrameworkInitialize calls
' __BuildControlTree, which registers two content templates: a hidden field for the head
' placeholder, and a form plus grid for the main placeholder. Each builder creates a control,
' stores it in the inherited field of the same name, sets its properties and returns it. The
' content builder then appends the controls in markup order between static HTML literals. Save,
' delete, row-creation and paging events go to handlers defined on the base class.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_feesitems_aspx
        Inherits myFinance_Setups_FeesItems
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page, so the dependency list is built once, by the first
        ''' instance constructed, and reused by later requests.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the dependency paths; FrameworkInitialize registers it on each
        ''' page so that the listed page, master and code files are tracked as this page's file
        ''' dependencies.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The virtual path is set on every construction, before the one-time block, because
            ' each request creates a new instance.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/FeesItems.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/FeesItems.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Setups/FeesItems.aspx.vb"
                ' Four slots (indexes 0 to 3) are filled with the page, the master page and both
                ' code files.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds and is reassigned on every construction, not
            ' only the first one.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim hidden As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before ID and Text are set, so any value assigned
            ' afterwards overrides the skin's value.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Fees Items Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblItem() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblItem = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblItem"
            ctrl.Text = "Item Name"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtItemName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtItemName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtItemName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate names txtItemName by ID, so that text box must keep the ID
            ' "txtItemName" and sit in the same naming container.
            ctrl.ControlToValidate = "txtItemName"
            ctrl.ErrorMessage = "Required"
            ' Shares the "Validator" group with btnSave, so only that button triggers this check;
            ' other postbacks, such as grid paging or delete, skip it.
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The "*" child literal is what renders beside the box when validation fails;
            ' ErrorMessage is used where the error is summarised.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblDescr() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblDescr = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDescr"
            ctrl.Text = "Description"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDescr() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtDescr = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDescr"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPri() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblPri = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPri"
            ctrl.Text = "Priority"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPriority() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPriority = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPriority"
            ' Only the priority box gets a fixed width, 40 pixels; the other text boxes keep their
            ' skin or default width.
            ctrl.Width = New System.Web.UI.WebControls.Unit(40.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            ' Clicking Save runs btnSave_Click from the base class, and only after client-side
            ' checks for the "Validator" group pass.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' DataField must match a property or column name on each bound item; the grid reads
            ' ItemName, Descr and Priority from whatever the base class binds.
            field.DataField = "ItemName"
            field.HeaderText = "Item Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Description"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Priority"
            field.HeaderText = "Priority"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.DataBoundLiteralControl
            ' Three static strings interleave with two data-bound strings in the order static0,
            ' bound0, static1, bound1, static2. With SchoolID "S1" and FeesItemID "F7", the output
            ' is an edit link to FeesItems.aspx?sID=S1&ID=F7 wrapping the pencil image.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                <a href=""FeesItems.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control8
            Return literal
        End Function

        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Eval reads from the data item of the grid row being bound, so this runs once per row
            ' during DataBind; each value is converted to text using the current culture.
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("FeesItemID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control8()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' Each row's Edit cell is built by __BuildControl__control7, which adds the link
            ' literal; a new literal is created for every row.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control7), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' If the browser confirm dialog is cancelled, the function returns false and the
            ' postback is suppressed, so no delete reaches the server.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The command name "Delete" makes the GridView raise RowDeleting, which is wired to
            ' grd_Delete, passing the row's index.
            ctrl.CommandName = "Delete"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControl__control11()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim itemNameField As System.Web.UI.WebControls.BoundField = __BuildControl__control3()
            __ctrl.Add(itemNameField)
            Dim descrField As System.Web.UI.WebControls.BoundField = __BuildControl__control4()
            __ctrl.Add(descrField)
            Dim priorityField As System.Web.UI.WebControls.BoundField = __BuildControl__control5()
            __ctrl.Add(priorityField)
            Dim editField As System.Web.UI.WebControls.TemplateField = __BuildControl__control6()
            __ctrl.Add(editField)
            Dim deleteField As System.Web.UI.WebControls.TemplateField = __BuildControl__control9()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Because columns are not generated automatically, only the five fields added through
            ' __BuildControl__control2 are shown.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "FeesItemID"
            ' With FeesItemID as the data key, DataKeys(rowIndex) returns each row's ID to delete
            ' handlers, even though no column displays it.
            grid.DataKeyNames = keyNames
            ' Because the grid gets its data from a manually set DataSource rather than a data
            ' source control, the GridView needs PageIndexChanging handled; the handler wired
            ' below must set the page index and rebind.
            grid.AllowPaging = True
            grid.PageSize = 25
            __BuildControl__control2(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            ' RowCreated fires for every row type, including header, footer and pager rows, so the
            ' handler must check the row type itself.
            AddHandler grid.RowCreated, AddressOf grd_OnRow
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim itemLabel As System.Web.UI.WebControls.Label = __BuildControllblItem()
            parser.AddParsedSubObject(itemLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim itemNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtItemName()
            parser.AddParsedSubObject(itemNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                    " & vbCrLf & "                    "))
            Dim itemValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(itemValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim descrLabel As System.Web.UI.WebControls.Label = __BuildControllblDescr()
            parser.AddParsedSubObject(descrLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descrBox As System.Web.UI.WebControls.TextBox = __BuildControltxtDescr()
            parser.AddParsedSubObject(descrBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                                        " & vbCrLf & "                </td>" & vbCrLf & "            </tr>         " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim priorityLabel As System.Web.UI.WebControls.Label = __BuildControllblPri()
            parser.AddParsedSubObject(priorityLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim priorityBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPriority()
            parser.AddParsedSubObject(priorityBox)
            ' This static markup comes from the page's string resource instead of an inline
            ' string; it sits between the priority box and the Save button.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(67491, 276, True))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is plain client-side HTML that moves to default.aspx without
            ' posting back, so no validation or server handler runs.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As System.Web.UI.WebControls.GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_feesitems_aspx)
            ' The master page must be set here, before content templates are added and before the
            ' master is built; setting it later in the page lifecycle is not allowed.
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in
            ' Finance.master; if they do not, the content has no target.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The steps run in order: base initialisation, culture and control tree, file
            ' dependencies, then marking request input for validation when it is read.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed hash that identifies this page type; it is returned unchanged for every
            ' instance.
            Return -712686467
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Request handling is left entirely to the base page's lifecycle.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

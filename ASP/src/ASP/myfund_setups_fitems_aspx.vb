' Builds the fund items setup page under the iFund master: a form with an item name, a multi-line
' description and a priority box, a Save button, and a paged grid listing existing items with edit
' and delete links. Each builder method creates one control, stores it in the matching inherited
' field so the code-behind reaches the same instance, and returns it to the content template,
' which places it in render order. Save, row deletion and paging go to the inherited handlers
' btnSave_Click, grd_Delete and grd_PageIndexChanging. The edit link reloads this page with the
' row's SchoolID and FeesItemID in the query string.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_setups_fitems_aspx
        Inherits myFund_Setups_fItems
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Read by the constructor; once it is true, every later page instance skips rebuilding the
        ''' dependency list and reuses the shared wrapped array.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The base Page is constructed first, so its path and Server are ready before they are
            ' set below.
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myFund/Setups/fItems.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Four entries, indices 0 to 3: the page markup, the master page and their code
                ' files; the wrapped list is attached to each response in FrameworkInitialize.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Setups/fItems.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Setups/fItems.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Assigned on every construction, unlike the guarded block above, so each request
            ' carries this timeout, counted in seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Stores the new hidden field in the inherited hdnID field before setting anything else,
        ''' so the code-behind sees the instance the page renders; unlike the other builders, it
        ''' applies no skin.
        ''' </summary>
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
            ' The hidden field sits in the headContent template, so it renders wherever
            ' iFund.master puts that placeholder, not inside the form table below.
            Dim hidden As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet theme skin is applied before the properties below are set, so the
            ' values set here win over the skin's.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Fund Items Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ' Static instruction text; the asterisks it refers to are part of label texts such as
            ' "Item Name *".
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
            ctrl.Text = "Item Name *"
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
        Private Function __BuildControlreqName() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            reqName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqName"
            ' The validator finds its target by this ID in the same naming container; renaming
            ' txtItemName without changing this makes the page throw when the validator checks its
            ' target.
            ctrl.ControlToValidate = "txtItemName"
            ctrl.ErrorMessage = "Required"
            ' Only controls in the "Validator" group trigger this check, which here means btnSave;
            ' the grid's delete link has no group, so an empty name box never blocks a delete.
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The inner literal becomes the validator's displayed text, so a failure shows "*"
            ' beside the box, while ErrorMessage "Required" is the text a validation summary would
            ' show.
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
            ' Multi-line mode renders a textarea, sized 46 by 229 pixels.
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Height = New System.Web.UI.WebControls.Unit(46.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Width = New System.Web.UI.WebControls.Unit(229.0R, System.Web.UI.WebControls.UnitType.Pixel)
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
            ' Only the width is set, and no validator on this page checks the priority, so any
            ' text, including empty or non-numeric, reaches the code-behind as typed.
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
            ' Save triggers reqName's check; on the server, Click is still raised when the check
            ' fails, so btnSave_Click itself decides whether to act on Page.IsValid.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' DataField must name a column or property of each bound row; a name missing from the
            ' data makes binding throw.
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
            ' Three static pieces around two data-bound slots, rendered alternately: static 0,
            ' bound 0, static 1, bound 1, static 2.
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                <a href=""fItems.aspx?sID=")
            ctrl.SetStaticString(1, "&ID=")
            ctrl.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control8
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs as each grid row binds, and Me.Eval reads from the row being bound. For example,
        ''' SchoolID 5 and FeesItemID 12 give the link fItems.aspx?sID=5&amp;ID=12, which leads back
        ''' to this same page.
        ''' </summary>
        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Both values are turned into text with the current culture before they fill slots 0
            ' and 1.
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Me.Eval("FeesItemID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
            ' The template body is one literal per row, built fresh each time the grid
            ' instantiates the item template.
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control8()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' Passing Nothing as the extractor means this template returns no values for two-way
            ' binding, so the column is display-only.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control7), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As New System.Web.UI.WebControls.LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' The browser confirm runs first; choosing Cancel returns false and stops the
            ' postback, so grd_Delete only runs after the user agrees.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The Delete command makes the grid raise RowDeleting for this row, which grd_Delete
            ' handles. The ID repeats in every row, but each row is its own naming container.
            ctrl.CommandName = "Delete"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control11()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control10), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim itemNameField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control3()
            __ctrl.Add(itemNameField)
            Dim descrField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control4()
            __ctrl.Add(descrField)
            Dim priorityField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control5()
            __ctrl.Add(priorityField)
            Dim editField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control6()
            __ctrl.Add(editField)
            Dim deleteField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control9()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With auto-generation off, only the five columns added below appear, whatever other
            ' columns the data holds.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            ' Each row's FeesItemID is kept in the grid's DataKeys, so row n's key is available as
            ' DataKeys(n).Value without the column being shown.
            keyNames(0) = "FeesItemID"
            ctrl.DataKeyNames = keyNames
            ' 25 rows a page: 60 items give pages of 25, 25 and 10, with PageIndex 0 to 2.
            ctrl.AllowPaging = True
            ctrl.PageSize = 25
            Me.__BuildControl__control2(ctrl.Columns)
            ' No DataSourceID is set, so deleting and paging take effect only through these two
            ' handlers; the grid throws if either event fires unhandled.
            AddHandler ctrl.RowDeleting, AddressOf Me.grd_Delete
            AddHandler ctrl.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Content pieces are added in render order, with literal markup interleaved with the
            ' built controls, so the order of these calls is the order of the HTML table.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = Me.__BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim itemLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblItem()
            parser.AddParsedSubObject(itemLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim itemNameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtItemName()
            parser.AddParsedSubObject(itemNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                    " & vbCrLf & "                    "))
            Dim nameValidator As System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlreqName()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim descrLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblDescr()
            parser.AddParsedSubObject(descrLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descrBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtDescr()
            parser.AddParsedSubObject(descrBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                                        " & vbCrLf & "                </td>" & vbCrLf & "            </tr>         " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim priorityLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblPri()
            parser.AddParsedSubObject(priorityLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim priorityBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPriority()
            parser.AddParsedSubObject(priorityBox)
            ' The markup between the priority box and the Save button comes from the string
            ' resource at this offset and length, and is ASCII-only.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(174324, 276, True))
            Dim saveButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates to default.aspx in the browser, so it
            ' posts nothing back and runs no server validation.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid renders after the form table; it shows rows only once the code-behind gives
            ' it data and binds.
            Dim grid As System.Web.UI.WebControls.GridView = Me.__BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_fitems_aspx)
            ' The master and both content templates are registered here, before PreInit ends; the
            ' keys headContent and mainContent must match placeholder IDs in iFund.master.
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' Only whitespace sits outside the two content templates; the page's visible content
            ' comes from the templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    " & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The build steps run in a fixed order: the resource pointer comes before the tree so
            ' resource-based literals can read it, dependencies come after, and ValidateInput
            ' comes last so posted form and query values are checked when code first reads them.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed per-class value the page framework reads to identify this page type.
            Return -712686467
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Delegates to Page, which runs the full lifecycle: building the tree, raising
            ' postback events such as btnSave_Click and grd_Delete, and rendering.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

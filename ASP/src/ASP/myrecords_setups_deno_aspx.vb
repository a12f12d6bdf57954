' Builds the denomination setup page: a religion drop-down, a denomination box and a sort index
' box, above a grid of saved denominations. Construction and FrameworkInitialize run in the same
' order as the other setup pages: dependencies are registered once per process, then the tree is
' built inside the master page's headContent and mainContent placeholders. Both required
' validators and the Save button share the validation group sav, so only Save triggers those
' checks. Changing the religion posts back at once, and each grid row's Delete link raises
' RowDeleting with that row's ID key.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_setups_deno_aspx
        Inherits myRecords_Setups_Deno
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Set once the first instance has built the dependency list; every later constructor skips
        ''' that block.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Setups/Deno.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Four slots, indexes 0 to 3: this page, the master page and the code file of
                ' each.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Setups/Deno.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Setups/Deno.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction; the unit is seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives only a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' reqRel's InitialValue matches this empty value, so leaving this item selected fails
            ' validation.
            item.Value = ""
            item.Text = "-Select-"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim item As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopReligion() As System.Web.UI.WebControls.DropDownList
            Dim dropDown As New System.Web.UI.WebControls.DropDownList()
            dopReligion = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "dopReligion"
            dropDown.DataValueField = "ID"
            dropDown.DataTextField = "Religion"
            ' Keeps the -Select- item at the top when the list is data bound; without it, binding
            ' would replace the Items collection and the placeholder would disappear.
            dropDown.AppendDataBoundItems = True
            ' Each selection change posts back and raises dopReligion_SelectedIndexChanged; a
            ' drop-down does not cause validation by default, so this postback skips the sav
            ' group.
            dropDown.AutoPostBack = True
            ' Seeds the list with the single -Select- item before any data binding adds the
            ' religions.
            __BuildControl__control2(dropDown.Items)
            AddHandler dropDown.SelectedIndexChanged, AddressOf dopReligion_SelectedIndexChanged
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqRel() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim validator As New System.Web.UI.WebControls.RequiredFieldValidator()
            reqRel = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "reqRel"
            ' Points at the drop-down by its ID, so this string must match the ID set in
            ' __BuildControldopReligion.
            validator.ControlToValidate = "dopReligion"
            validator.SetFocusOnError = True
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "sav"
            ' Validation fails when the selected value equals this string, as with the -Select-
            ' item, whose value is empty.
            validator.InitialValue = ""
            Dim parser As System.Web.UI.IParserAccessor = validator
            ' The asterisk is what the validator renders beside the field; the ErrorMessage text
            ' goes to a validation summary instead.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDeno() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtDeno = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtDeno"
            textBox.Width = New System.Web.UI.WebControls.Unit(350.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqDen() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim validator As New System.Web.UI.WebControls.RequiredFieldValidator()
            reqDen = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "reqDen"
            ' No InitialValue is set, so an empty box fails; the validator trims the input first,
            ' so spaces alone also fail.
            validator.ControlToValidate = "txtDeno"
            validator.SetFocusOnError = True
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "sav"
            Dim parser As System.Web.UI.IParserAccessor = validator
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSIndex() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtSIndex = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSIndex"
            ' The sort index has no validator, so an empty or non-numeric value reaches the Save
            ' handler unchecked.
            textBox.Width = New System.Web.UI.WebControls.Unit(40.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.Text = "Save"
            button.CssClass = "button"
            ' reqRel and reqDen are checked before the postback in the browser and again on the
            ' server before btnSave_Click runs.
            button.ValidationGroup = "sav"
            AddHandler button.Click, AddressOf btnSave_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' Each row's cell text comes straight from the DenominationProperty field of the bound
            ' item.
            field.DataField = "DenominationProperty"
            field.HeaderText = "Denomination"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.DataBoundLiteralControl
            ' Two static strings around one data-bound slot; the control renders static 0, then
            ' bound 0, then static 1.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        ")
            literal.SetStaticString(1, vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control8
            Return literal
        End Function

        ''' <summary>
        ''' Runs as each grid row binds. Eval reads RelID from the current row's item,
        ''' FieldNames.ReligionName maps that value, and the result becomes text in the current
        ''' culture, placed between the two whitespace strings.
        ''' </summary>
        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = DirectCast(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = DirectCast(CObj(literal.BindingContainer), System.Web.UI.IDataItemContainer)
            literal.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.ReligionName(MyBase.Eval("RelID")), CType(System.Globalization.CultureInfo.CurrentCulture, System.IFormatProvider)))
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
            ' Each row gets its own instance of this template, built by __BuildControl__control7,
            ' so every row's literal binds to that row's RelID.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control7), Nothing)
            field.HeaderText = "Field Under"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "sortOrder"
            field.HeaderText = "Sort Order"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.LinkButton
            Dim link As New System.Web.UI.WebControls.LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            ' Every row's link gets this same ID; each row's naming container keeps the rendered
            ' IDs distinct.
            link.ID = "LinkButton1"
            ' Delete never runs validators, so an incomplete form above the grid cannot block it.
            link.CausesValidation = False
            ' The command name Delete makes the GridView raise RowDeleting for the row that
            ' contains this link.
            link.CommandName = "Delete"
            link.Text = "Delete"
            ' If the user cancels the browser's confirm box, the script returns false and no
            ' postback happens.
            link.OnClientClick = "return confirm('Are you Certain you want to delete this Denomination?');"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim link As System.Web.UI.WebControls.LinkButton = __BuildControl__control12()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim denominationField As System.Web.UI.WebControls.BoundField = __BuildControl__control5()
            __ctrl.Add(denominationField)
            Dim religionField As System.Web.UI.WebControls.TemplateField = __BuildControl__control6()
            __ctrl.Add(religionField)
            Dim sortField As System.Web.UI.WebControls.BoundField = __BuildControl__control9()
            __ctrl.Add(sortField)
            Dim deleteField As System.Web.UI.WebControls.TemplateField = __BuildControl__control10()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdDenomination() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grdDenomination = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdDenomination"
            ' Only the four declared columns show; fields of the bound data do not become columns
            ' on their own.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ID"
            ' Keeps each bound row's ID field as its key, so the RowDeleting handler can identify
            ' which record the clicked row holds.
            grid.DataKeyNames = keyNames
            __BuildControl__control4(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grdDenomination_RowDeleting
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The opening form markup comes from the page's string resource; after it, controls
            ' and literal markup are added in the order they appear on the page.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(16117, 384, True))
            Dim religionList As System.Web.UI.WebControls.DropDownList = __BuildControldopReligion()
            parser.AddParsedSubObject(religionList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim religionValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqRel()
            parser.AddParsedSubObject(religionValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Denomination: *</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim denominationBox As System.Web.UI.WebControls.TextBox = __BuildControltxtDeno()
            parser.AddParsedSubObject(denominationBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim denominationValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqDen()
            parser.AddParsedSubObject(denominationValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Sort Index:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sortIndexBox As System.Web.UI.WebControls.TextBox = __BuildControltxtSIndex()
            parser.AddParsedSubObject(sortIndexBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is plain HTML: it navigates to default.aspx in the browser without
            ' posting to the server.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim denominationGrid As System.Web.UI.WebControls.GridView = __BuildControlgrdDenomination()
            parser.AddParsedSubObject(denominationGrid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_setups_deno_aspx)
            ' Restores the scroll position after postbacks such as a religion change or a delete
            ' lower down in the grid.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The master page fills both placeholders later by calling these delegates, not here.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation before the handlers read any posted field values.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a constant, so every instance of this page reports the same type hash.
            Return -1393426554
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base page, which runs the full lifecycle, including
            ' FrameworkInitialize and the event handlers wired above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree of a component administration page placed in Admin.master, wiring events
' to handlers inherited from iAdmin_Comp_Default. The main content holds a hidden hdnID, a
' component text box with a Save button, and then a grid of components keyed by CompID. Each grid
' row links back to this page with ?ID= for editing or ?ID=...&Pe=A for school permissions, and
' deletes through the grid's RowDeleting event. Below the grid sits a panel, hidden at first, with
' a label, a school drop-down, a Yes/No enabled choice and its own Save button. The constructor
' prepares the shared dependency list once; FrameworkInitialize then builds the tree, registers
' those dependencies and turns on request validation.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_comp_default_aspx
        Inherits iAdmin_Comp_Default

        ''' <summary>
        ''' Becomes true once the first instance in this application domain has built the dependency
        ''' list, so later instances skip that setup.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the four files this page depends on, built by the first instance and
        ''' reused by every later one.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Comp/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Comp/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Comp/Default.aspx.cs"
                ' An edit to any of these four files discards the compiled page, which is then
                ' rebuilt on the next request.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This sits outside the one-time block, so it runs on every construction and applies
            ' to each request's server.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim hidden As New HiddenField()
            ' The new control is stored in the page field hdnID before it is returned, so
            ' inherited code that refers to hdnID sees this instance.
            hdnID = hidden
            hidden.TemplateControl = Me
            hidden.ID = "hdnID"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtComponent() As TextBox
            Dim componentBox As New TextBox()
            txtComponent = componentBox
            componentBox.TemplateControl = Me
            ' The theme skin goes on first, so any property assigned after this line overrides
            ' what the skin set.
            componentBox.ApplyStyleSheetSkin(Me)
            componentBox.ID = "txtComponent"
            Return componentBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim saveButton As New Button()
            btnSave = saveButton
            saveButton.TemplateControl = Me
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "btnSave"
            saveButton.Text = "Save"
            saveButton.CssClass = "button"
            ' Save posts back and runs the inherited btnSave_Click. It has no ValidationGroup, so
            ' it belongs to the default group.
            AddHandler saveButton.Click, AddressOf btnSave_Click
            Return saveButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            Dim field As New BoundField()
            ' Every row bound to grd must have a Component field; if one lacks it, binding throws.
            field.DataField = "Component"
            field.HeaderText = "Component"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As DataBoundLiteralControl
            ' Two static parts and one bound part render as static 0, then the CompID, then static
            ' 1. For CompID 7 this gives a link to Default.aspx?ID=7 around the pencil image.
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                <a href=""Default.aspx?ID=")
            literal.SetStaticString(1, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control6
            Return literal
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Page.Eval reads CompID from the data item currently being bound, which is the grid
            ' row under construction, and converts it to text with the current culture.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("CompID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control6()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extraction method makes the column display-only, so no values
            ' are read back from its cells.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control5), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LinkButton
            Dim deleteButton As New LinkButton()
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "lbtnDelete"
            ' If the user dismisses the browser prompt, the postback is cancelled. With script
            ' disabled there is no prompt and the delete posts at once.
            deleteButton.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' This command name makes the grid raise RowDeleting for the clicked row, which
            ' reaches grd_Delete. Renaming it cuts the link to that handler.
            deleteButton.CommandName = "Delete"
            Dim parser As IParserAccessor = deleteButton
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return deleteButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control9()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                <a href=""Default.aspx?ID=")
            ' For CompID 7 this renders a Set link to Default.aspx?ID=7&Pe=A. It targets the same
            ' page and ID as the edit link and differs only by the Pe=A parameter.
            literal.SetStaticString(1, "&Pe=A"">" & vbCrLf & "                    Set" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control12
            Return literal
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("CompID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "School Perimissions"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal columns As DataControlFieldCollection)
            Dim componentField As BoundField = __BuildControl__control3()
            columns.Add(componentField)
            Dim editField As TemplateField = __BuildControl__control4()
            columns.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control7()
            columns.Add(deleteField)
            Dim permissionsField As TemplateField = __BuildControl__control10()
            columns.Add(permissionsField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' With automatic columns off, only the four declared columns appear, and any other
            ' fields of the bound rows stay hidden.
            grid.AutoGenerateColumns = False
            Dim keys(0) As String
            keys(0) = "CompID"
            ' CompID is kept across postbacks for every row. This lets the RowDeleting handler
            ' find the clicked row's key from the grid's DataKeys.
            grid.DataKeyNames = keys
            __BuildControl__control2(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblComp() As Label
            Dim compLabel As New Label()
            lblComp = compLabel
            compLabel.ApplyStyleSheetSkin(Me)
            compLabel.ID = "lblComp"
            Return compLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldopSchool() As DropDownList
            Dim schoolList As New DropDownList()
            dopSchool = schoolList
            schoolList.ApplyStyleSheetSkin(Me)
            schoolList.ID = "dopSchool"
            ' Whatever list is bound to this drop-down must expose SchoolID and School fields, or
            ' data binding throws.
            schoolList.DataValueField = "SchoolID"
            schoolList.DataTextField = "School"
            Return schoolList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            ' The choice posts as the string "true" or "false". Neither item starts selected, so
            ' SelectedValue is empty until a user picks one or code sets it.
            item.Value = "true"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal items As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control14()
            items.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control15()
            items.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradEnabled() As RadioButtonList
            Dim enabledList As New RadioButtonList()
            radEnabled = enabledList
            enabledList.ApplyStyleSheetSkin(Me)
            enabledList.ID = "radEnabled"
            enabledList.RepeatDirection = RepeatDirection.Horizontal
            ' Yes is added before No, so it renders first in the horizontal row.
            __BuildControl__control13(enabledList.Items)
            Return enabledList
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSaveSetup() As Button
            Dim setupButton As New Button()
            btnSaveSetup = setupButton
            setupButton.ApplyStyleSheetSkin(Me)
            setupButton.ID = "btnSaveSetup"
            setupButton.Text = "Save"
            setupButton.CssClass = "button"
            AddHandler setupButton.Click, AddressOf btnSaveSetup_Click
            Return setupButton
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPanel1() As Panel
            Dim setupPanel As New Panel()
            Panel1 = setupPanel
            setupPanel.TemplateControl = Me
            setupPanel.ApplyStyleSheetSkin(Me)
            setupPanel.ID = "Panel1"
            setupPanel.Width = New Unit(500.0, UnitType.Pixel)
            ' The panel starts hidden, and a hidden panel renders none of its children until
            ' Visible is set to true later in the request.
            setupPanel.Visible = False
            Dim parser As IParserAccessor = setupPanel
            ' This literal's text is read from the page's string resource at the given offset and
            ' length, through the pointer set in FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(141306, 263, True))
            Dim compLabel As Label = __BuildControllblComp()
            parser.AddParsedSubObject(compLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>School:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim schoolList As DropDownList = __BuildControldopSchool()
            parser.AddParsedSubObject(schoolList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Enabled?</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim enabledList As RadioButtonList = __BuildControlradEnabled()
            parser.AddParsedSubObject(enabledList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim setupButton As Button = __BuildControlbtnSaveSetup()
            parser.AddParsedSubObject(setupButton)
            ' Cancel is a plain HTML input that moves one folder up in script, with no postback,
            ' so nothing is submitted.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input id=""Button2"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            Return setupPanel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            ' This is another resource-based literal, so it also depends on the string resource
            ' pointer being set before the tree is built.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(141569, 330, True))
            Dim componentBox As TextBox = __BuildControltxtComponent()
            parser.AddParsedSubObject(componentBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <br />" & vbCrLf & "    "))
            ' The edit form comes first, then the grid, then the setup panel, in the order they
            ' are added here.
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim setupPanel As Panel = __BuildControlPanel1()
            parser.AddParsedSubObject(setupPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As iadmin_comp_default_aspx)
            ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names headContent and mainContent must match ContentPlaceHolder IDs in
            ' Admin.master. A name with no matching placeholder fails when the page is built.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' A page with a master page accepts only whitespace outside its content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This has to run before __BuildControlTree, because the panel and the main content
            ' read their resource-based literals through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' The dependencies are registered after the tree is built, using the list the
            ' constructor prepared once.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' From here on, reading a posted value that looks like markup, such as a component
            ' name containing "<b>", throws HttpRequestValidationException instead of returning
            ' the text.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' This value is compared with the one stored in incoming view state, so it must change
            ' whenever the control tree above changes.
            Return -23901225
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The request is only forwarded to the base page, which runs the whole page life
            ' cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

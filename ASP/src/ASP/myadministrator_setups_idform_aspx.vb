' Builds an admin page for setting up IDs. Its form has an ID type dropdown, text boxes for the
' starting text and length, an autogenerate checkbox, a Save button and a plain HTML Cancel
' button, all placed in the "mainContent" region of the iAdmin master page. The constructor fills
' the shared dependency list once per application domain. FrameworkInitialize then sets the string
' resource pointer, builds the control tree and registers those dependencies. Each builder
' function creates one control, stores it in the inherited field and, where needed, attaches a
' handler reached through Me.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_idform_aspx
        Inherits myAdministrator_Setups_IDForm
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Guards the one-time setup in the constructor. Because it is Shared, the first instance
        ''' fills __stringResource and __fileDependencies, and later instances skip that block.
        ''' </summary>
        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the four dependency paths. FrameworkInitialize adds it to every
        ''' instance, so it must already be set when the constructor returns.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set outside the guard because the path belongs to each instance, while only the
            ' shared fields need one-time setup.
            Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/IDForm.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' In VB the declared bound is the highest index, so dependencies(3) gives four
                ' slots (0 to 3), one for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/IDForm.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/IDForm.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, not just the first. ScriptTimeout is measured in
            ' seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The "headContent" region receives only a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "-Select-"
            ' The placeholder has an empty Value, so choosing "-Select-" posts back an empty
            ' string rather than a type name.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Staff"
            item.Value = "staff"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' Order matters: the placeholder is added first, so it sits at index 0 and shows as
            ' the default selection.
            Dim selectItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
            __ctrl.Add(selectItem)
            Dim staffItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
            __ctrl.Add(staffItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopIDType() As System.Web.UI.WebControls.DropDownList
            Dim dropDown As New System.Web.UI.WebControls.DropDownList()
            ' The inherited field is assigned before the control is configured, so the page's own
            ' code and the handler refer to this same instance.
            dopIDType = dropDown
            dropDown.TemplateControl = Me
            ' The skin is applied first, so the property assignments that follow take precedence
            ' over skin values for those properties.
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "dopIDType"
            ' With AutoPostBack on, changing the selection submits the form at once and raises
            ' SelectedIndexChanged, which runs dopIDType_SelectedIndexChanged.
            dropDown.AutoPostBack = True
            Me.__BuildControl__control2(dropDown.Items)
            AddHandler dropDown.SelectedIndexChanged, AddressOf Me.dopIDType_SelectedIndexChanged
            Return dropDown
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIDForm() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtIDForm = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtIDForm"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIDLength() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtIDLength = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtIDLength"
            ' Fixed 45-pixel width, narrow enough for a short numeric length.
            textBox.Width = New System.Web.UI.WebControls.Unit(45.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkAuto() As System.Web.UI.WebControls.CheckBox
            Dim checkBox As New System.Web.UI.WebControls.CheckBox()
            chkAuto = checkBox
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.ID = "chkAuto"
            Return checkBox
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
            ' Clicking Save posts back and runs btnSave_Click.
            AddHandler button.Click, AddressOf Me.btnSave_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The markup that comes before the dropdown is read from the page's string resource,
            ' so SetStringResourcePointer must run before this template is built.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(116339, 280, True))
            Dim idTypeList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldopIDType()
            parser.AddParsedSubObject(idTypeList)
            ' The order of AddParsedSubObject calls sets the render order. Each literal closes the
            ' previous cell and row and opens the next labelled row around the following control.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>ID Begins With:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim idFormBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtIDForm()
            parser.AddParsedSubObject(idFormBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Length:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim idLengthBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtIDLength()
            parser.AddParsedSubObject(idLengthBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Autogenerate ID</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim autoCheck As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkAuto()
            parser.AddParsedSubObject(autoCheck)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates to Default.aspx in the browser without
            ' posting back, so no server code runs for it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_idform_aspx)
            ' The master page supplies the layout. Its content placeholders receive the two
            ' templates registered below.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' These template names must match placeholder IDs in the master page. The delegates
            ' build their content only when the master page instantiates the templates.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' With a master page, content outside the Content regions must be whitespace only, so
            ' just line breaks are added here.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before __BuildControlTree because CreateResourceBasedLiteralControl
            ' in the main content reads through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when the page reads them.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 16264026
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes straight to the base handler, which runs the full page life cycle, including
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace

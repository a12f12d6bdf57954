' Builds the ParentChildren administration page inside the iAdmin master. The page shows read-only
' boxes for a user's ID, name and email, and a hidden error panel. Below them are a student ID box
' with a required validator and an Add button, then a paged grid of students with a remove link on
' each row. FrameworkInitialize drives construction: it points the page at the shared string
' resource and calls __BuildControlTree, which registers __BuildControlContent1 as the template
' for the mainContent placeholder. It then attaches file dependencies and turns on input
' validation. Each __BuildControl function creates one control, stores it in the matching page
' field and adds it to its parent through IParserAccessor, so the order of those calls is the
' rendered order.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myadministrator_users_parentchildren_aspx
        Inherits Global.myAdministrator_Users_ParentChildren
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Guards the one-time setup in New. Once it is True, later instances reuse the shared
        ''' string resource and dependency list instead of building them again.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Filled by ReadStringResource in New and handed to SetStringResourcePointer in
        ''' FrameworkInitialize. The resource-based literals in __BuildControlContent1 read their
        ''' markup from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the four files the page depends on, built once in New and attached to
        ''' every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Users/ParentChildren.aspx"
            ' __initialized is set only after both shared values are stored, so the whole block is
            ' skipped on later constructions.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' New String(3) gives four slots, indices 0 to 3: the page markup, the master, and
                ' the code file behind each.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myAdministrator/Users/ParentChildren.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Users/ParentChildren.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, outside the one-time block, because it applies to the
            ' current request rather than to shared state.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControltxtUserID() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtUserID = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtUserID"
            textBox.ReadOnly = True
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtName"
            textBox.ReadOnly = True
            ' Only the name box gets a fixed 200-pixel width; the ID and email boxes keep their
            ' default width.
            textBox.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtEmail() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtEmail = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtEmail"
            textBox.ReadOnly = True
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            ' View state is off, so a message set on one request is not carried into the next
            ' postback unless code sets it again.
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            ' Hidden by default; the error markup and lblError render only after code sets Visible
            ' to True.
            panel.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = panel
            ' Opens a system-message definition list, so lblError's text appears inside it under
            ' an Error heading. The literal after the label closes the list.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtStudentID = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtStudentID"
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim validator As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' Refers to txtStudentID by its ID string, so renaming that box means changing this
            ' value too.
            validator.ControlToValidate = "txtStudentID"
            validator.ErrorMessage = "Required"
            ' Shares the Validator group with btnFind, so only that button triggers this check.
            ' Other postbacks, such as grid paging or row removal, skip it.
            validator.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = validator
            ' The asterisk is shown beside the box when it is empty. ErrorMessage is the text a
            ' validation summary would list.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnFind = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnFind"
            ' The caption reads Add although the control is btnFind. Client-side validation of the
            ' Validator group blocks the postback while txtStudentID is empty.
            button.Text = "Add"
            button.ValidationGroup = "Validator"
            button.CssClass = "button"
            ' Clicks run btnFind_Click, which this class inherits.
            AddHandler button.Click, AddressOf btnFind_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As System.Web.UI.DataBoundLiteralControl
            ' Two static strings around one data-bound slot; __DataBind__control5 fills slot 0 for
            ' each row.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control5
            Return literal
        End Function

        Public Sub __DataBind__control5(sender As Object, e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            ' The binding container is the grid row, which implements IDataItemContainer.
            Dim dataContainer As System.Web.UI.IDataItemContainer = CType(CObj(literal.BindingContainer), System.Web.UI.IDataItemContainer)
            ' DataItemIndex is zero-based over the whole data source, not the current page. With
            ' PageSize 25, the first row of page 2 has index 25 and shows 26.
            literal.SetDataBoundString(0, System.Convert.ToString(dataContainer.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control4(__ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control5()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control6(__ctrl As System.Web.UI.WebControls.TableItemStyle)
            ' Fixes the serial-number column at 50 pixels.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(50.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' The grid calls __BuildControl__control4 each time it instantiates the item template.
            ' Nothing as the second argument means no values are extracted back from the template.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "SR. No"
            __BuildControl__control6(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' Must name a column in the bound data. StudentID is also the first entry in the
            ' grid's DataKeyNames.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As System.Web.UI.DataBoundLiteralControl
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control10
            Return literal
        End Function

        Public Sub __DataBind__control10(sender As Object, e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim dataContainer As System.Web.UI.IDataItemContainer = CType(CObj(literal.BindingContainer), System.Web.UI.IDataItemContainer)
            ' Eval reads StudentID from the current row and passes it to FieldNames.StudentName.
            ' The returned value is converted with the current culture and shown as the Name cell.
            literal.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.StudentName(MyBase.Eval("StudentID")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control9(__ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control10()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "Name"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.LinkButton
            Dim linkButton As New System.Web.UI.WebControls.LinkButton()
            linkButton.TemplateControl = Me
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "lbtnDelete"
            ' The browser confirm dialog returns false on Cancel, which stops the postback, so no
            ' delete runs.
            linkButton.OnClientClick = "return confirm('Sure you want to remove this Student?')"
            ' The Delete command name makes the grid raise RowDeleting for this row, handled by
            ' grd_RowDeleting.
            linkButton.CommandName = "Delete"
            Dim parser As System.Web.UI.IParserAccessor = linkButton
            ' This is an absolute path, so the icon resolves only while the site is served under
            ' /velveRia.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Remove Student"" />" & vbCrLf & "                    "))
            Return linkButton
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control12(__ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControl__control13()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control12), Nothing)
            field.HeaderText = "Remove"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control2(__ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim serialField As System.Web.UI.WebControls.TemplateField = __BuildControl__control3()
            __ctrl.Add(serialField)
            Dim studentIdField As System.Web.UI.WebControls.BoundField = __BuildControl__control7()
            __ctrl.Add(studentIdField)
            Dim nameField As System.Web.UI.WebControls.TemplateField = __BuildControl__control8()
            __ctrl.Add(nameField)
            Dim removeField As System.Web.UI.WebControls.TemplateField = __BuildControl__control11()
            __ctrl.Add(removeField)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' With auto-generation off, only the four fields added by __BuildControl__control2
            ' appear, whatever else the data holds.
            grid.AutoGenerateColumns = False
            grid.AllowPaging = True
            ' A pager click raises PageIndexChanging. No data source control is set here, so the
            ' page only changes if grd_PageIndexChanging updates the index.
            grid.PageSize = 25
            Dim keyNames As String() = New String(1) {}
            keyNames(0) = "StudentID"
            keyNames(1) = "ParentUserID"
            ' Each row keeps its StudentID and ParentUserID pair in DataKeys, so grd_RowDeleting
            ' can tell which pair the removed row held.
            grid.DataKeyNames = keyNames
            __BuildControl__control2(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            AddHandler grid.RowDeleting, AddressOf grd_RowDeleting
            Return grid
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(__ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The opening markup comes from the string resource set up in New rather than from an
            ' inline string.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(20884, 337, True))
            Dim userIdBox As System.Web.UI.WebControls.TextBox = __BuildControltxtUserID()
            parser.AddParsedSubObject(userIdBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "            <td>Name:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim nameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "            <td>Email:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim emailBox As System.Web.UI.WebControls.TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "            <th colspan=""2"" align=""center"">Add Children</th>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "            <td colspan=""2"">"))
            ' The error panel sits in its own full-width row between the Add Children heading and
            ' the Student ID entry.
            Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIdBox As System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            Dim studentIdValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIdValidator)
            ' This link opens the student search page with lookup=Y through the popSecondaryLarge
            ' script function. The path assumes the /velveRia root.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myAdministrator/Users/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' The markup between the Add button and the grid also comes from the string resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(21221, 330, True))
            Dim childrenGrid As System.Web.UI.WebControls.GridView = __BuildControlgrd()
            parser.AddParsedSubObject(childrenGrid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As myadministrator_users_parentchildren_aspx)
            ' Scroll position is restored after postbacks such as paging or removing a row.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Registers __BuildControlContent1 under mainContent, which must match a
            ' ContentPlaceHolder ID in iAdmin.master. The template runs when the master
            ' instantiates its content.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            ' The string resource pointer is set before __BuildControlTree so that resource-based
            ' literals can read their markup when the content is built.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so reading form or query values that look like markup
            ' throws instead of returning them.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1460497487
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

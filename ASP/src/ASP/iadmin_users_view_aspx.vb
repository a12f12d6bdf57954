' Builds the control tree of the administrator list page at ~/iAdmin/Users/View.aspx on top of the
' iAdmin_Users_View page class. The main template puts a hidden field defaulting to
' "Administrator", a user GridView and an online-users label between markup blocks read from the
' page's string resource. The grid has seven fixed columns: a running row number, four bound data
' columns, an edit link built from each row's UserId, and a delete link button. RowDeleting is
' routed to grd_Delete in the page class. Each column and style comes from a small builder method,
' and the template columns are built again for every row the grid creates.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_users_view_aspx
        Inherits iAdmin_Users_View
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances of the page. It is set after the first constructor fills the
        ''' resource and dependency fields, so later constructors skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer before the tree is built; the two resource-based
        ''' literals in the main template read their text through it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four paths from the constructor and is attached to every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Users/View.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The upper bound is 3, so the array holds four paths.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Users/View.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Users/View.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 seconds is about 347 days, and
            ' requests here effectively never time out.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The headContent placeholder receives only a line break.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnProfile() As HiddenField
            Dim profileField As New HiddenField()
            ' The control is stored in hdnProfile before configuration, so page code sees the
            ' rendered instance.
            hdnProfile = profileField
            profileField.TemplateControl = Me
            profileField.ID = "hdnProfile"
            ' This is only the starting value. On a postback, the value posted from the browser
            ' replaces it when post data is loaded.
            profileField.Value = "Administrator"
            Return profileField
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As DataBoundLiteralControl
            ' The two static strings and one bound slot render in the order static 0, bound 0,
            ' static 1. Each cell therefore holds a newline and indent, the row number, then
            ' another newline and indent.
            Dim boundLiteral As New DataBoundLiteralControl(2, 1)
            boundLiteral.TemplateControl = Me
            boundLiteral.SetStaticString(0, vbCrLf & "                                ")
            boundLiteral.SetStaticString(1, vbCrLf & "                            ")
            ' The bound slot stays empty until the row data-binds and this handler runs.
            AddHandler boundLiteral.DataBinding, AddressOf __DataBind__control5
            Return boundLiteral
        End Function

        Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As EventArgs)
            Dim boundLiteral As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            ' The binding container is the grid row, which implements IDataItemContainer. The cast
            ' fails if this template is reused in a container that does not implement it.
            Dim container As IDataItemContainer = DirectCast(boundLiteral.BindingContainer, IDataItemContainer)
            ' DataItemIndex is zero-based, so the first data item shows 1 and the fifth shows 5.
            ' The number is formatted with the current culture.
            boundLiteral.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim boundLiteral As DataBoundLiteralControl = __BuildControl__control5()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(boundLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            ' Fixes the row-number column at 50 pixels.
            __ctrl.Width = New Unit(50.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method means this column supplies no values for
            ' two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "SR. No"
            __BuildControl__control6(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(70.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            ' DataField must name a field or property of each bound item, or binding that row
            ' fails. SortExpression is the value passed on when the header is used for sorting.
            field.DataField = "UserId"
            field.HeaderText = "User ID"
            field.SortExpression = "UserId"
            __BuildControl__control8(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As TableItemStyle)
            ' The name column is the widest fixed column, at 200 pixels.
            __ctrl.Width = New Unit(200.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "UserName"
            field.HeaderText = "Name"
            field.SortExpression = "UserName"
            __BuildControl__control10(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(130.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            ' The profile value is shown exactly as the data source supplies it.
            field.DataField = "ProfileID"
            field.HeaderText = "Profile"
            field.SortExpression = "ProfileID"
            __BuildControl__control12(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.Width = New Unit(150.0, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            ' No format string is set, so the date appears in the value's default text form under
            ' the current culture.
            field.DataField = "LastLoginDate"
            field.HeaderText = "Last Login"
            field.SortExpression = "LastLoginDate"
            __BuildControl__control14(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As DataBoundLiteralControl
            Dim boundLiteral As New DataBoundLiteralControl(2, 1)
            boundLiteral.TemplateControl = Me
            ' Together with the bound UserId and static string 1, this builds the opening anchor
            ' tag. A UserId of 42 gives <a href="EditUser.aspx?UserID=42">, which resolves
            ' relative to the page's own folder.
            boundLiteral.SetStaticString(0, vbCrLf & "                                <a href=""EditUser.aspx?UserID=")
            ' The anchor opened here is closed by the "</a>" literal added after the edit image in
            ' the row template.
            boundLiteral.SetStaticString(1, """>" & vbCrLf & "                                    ")
            AddHandler boundLiteral.DataBinding, AddressOf __DataBind__control17
            Return boundLiteral
        End Function

        Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim boundLiteral As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = DirectCast(boundLiteral.BindingContainer, IDataItemContainer)
            ' Eval reads UserId from the row's current data item, and the value is formatted with
            ' the current culture.
            boundLiteral.SetDataBoundString(0, Convert.ToString(MyBase.Eval("UserId"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.WebControls.Image
            Dim editImage As New System.Web.UI.WebControls.Image()
            editImage.TemplateControl = Me
            editImage.ApplyStyleSheetSkin(Me)
            ' GridViewRow is a naming container, so the same ImgEdit ID in every row still yields
            ' a unique client ID per row.
            editImage.ID = "ImgEdit"
            ' The "~/" path is resolved against the application root when the image renders.
            editImage.ImageUrl = "~/Images/penci-icon.gif"
            Return editImage
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            ' The adds run in order: the anchor opening from the bound literal, then the image,
            ' then the closing tag. Reordering them produces broken markup.
            Dim boundLiteral As DataBoundLiteralControl = __BuildControl__control17()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(boundLiteral)
            Dim editImage As System.Web.UI.WebControls.Image = __BuildControl__control18()
            parser.AddParsedSubObject(editImage)
            parser.AddParsedSubObject(New LiteralControl("</a>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            ' The header cell is left-aligned and takes 4 percent of the table width, while the
            ' item cells below are centred.
            __ctrl.Width = New Unit(4.0, UnitType.Percentage)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
            field.HeaderText = "Edit"
            __BuildControl__control19(field.HeaderStyle)
            __BuildControl__control20(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LinkButton
            Dim deleteButton As New LinkButton()
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "lbtDel"
            ' CausesValidation is False, so no validator on the page blocks a delete postback.
            deleteButton.CausesValidation = False
            ' "Delete" is a GridView built-in command. Clicking raises RowDeleting, handled by
            ' grd_Delete, with the row's index and its DataKeys entry.
            deleteButton.CommandName = "Delete"
            ' If the user cancels the confirm dialog, the script returns false and no postback is
            ' sent.
            deleteButton.OnClientClick = "return confirm('Are you sure?')"
            Dim parser As IParserAccessor = deleteButton
            ' This image uses a root-absolute path that includes /velveRia, unlike the "~/" path
            ' of the edit icon, so it renders correctly only when the site is served under that
            ' path.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                                "))
            Return deleteButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The whitespace literals around the link button only indent the rendered cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim deleteButton As LinkButton = __BuildControl__control23()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            ' Same header style as the Edit column: left-aligned at 4 percent of the width.
            __ctrl.Width = New Unit(4.0, UnitType.Percentage)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As TemplateField
            Dim field As New TemplateField()
            ' The grid calls this template for each row to place that row's delete link button.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control22), Nothing)
            field.HeaderText = "Delete"
            __BuildControl__control24(field.HeaderStyle)
            __BuildControl__control25(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            ' Cell positions follow the add order: 0 row number, 1 User ID, 2 Name, 3 Profile, 4
            ' Last Login, 5 Edit, 6 Delete.
            Dim serialField As TemplateField = __BuildControl__control3()
            __ctrl.Add(serialField)
            Dim userIdField As BoundField = __BuildControl__control7()
            __ctrl.Add(userIdField)
            Dim userNameField As BoundField = __BuildControl__control9()
            __ctrl.Add(userNameField)
            Dim profileField As BoundField = __BuildControl__control11()
            __ctrl.Add(profileField)
            Dim lastLoginField As BoundField = __BuildControl__control13()
            __ctrl.Add(lastLoginField)
            Dim editField As TemplateField = __BuildControl__control15()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control21()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            ' SkinID is set before ApplyStyleSheetSkin, so the gvData skin from the page theme is
            ' the one applied.
            grid.SkinID = "gvData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' With auto-generation off, only the seven columns added below appear, whatever fields
            ' the data source has.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "UserID"
            ' Each row's UserID value is stored in the grid's DataKeys, where grd_Delete can read
            ' the key of the row being deleted. The bound items must therefore expose a UserID
            ' field.
            grid.DataKeyNames = keyNames
            __BuildControl__control2(grid.Columns)
            ' Without a handler, a Delete command on a grid with no data source control raises an
            ' exception, so this wiring is required for the delete links.
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblUsersOnline() As Label
            Dim onlineLabel As New Label()
            lblUsersOnline = onlineLabel
            onlineLabel.TemplateControl = Me
            onlineLabel.ApplyStyleSheetSkin(Me)
            onlineLabel.ID = "lblUsersOnline"
            Return onlineLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Markup before the hidden field is read from the page's string resource by offset and
            ' length. The pointer must be set in FrameworkInitialize before this template runs.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(25963, 514, True))
            Dim profileField As HiddenField = __BuildControlhdnProfile()
            parser.AddParsedSubObject(profileField)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(26477, 339, True))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            ' No table or div is opened in the inline strings of this template, so these closing
            ' tags end elements from the resource-based markup. The two must be changed together.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>    " & vbCrLf & "    <br />" & vbCrLf & "    <br /><br />" & vbCrLf & "        "))
            Dim onlineLabel As Label = __BuildControllblUsersOnline()
            ' The label is placed below the grid, and its text is set elsewhere.
            parser.AddParsedSubObject(onlineLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <br /><br /><br />" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_users_view_aspx)
            ' The master page must be set during FrameworkInitialize, before PreInit ends, or
            ' ASP.NET rejects the change.
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "View Administrators"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            ' The template names must match ContentPlaceHolder IDs in Admin.master.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This runs before __BuildControlTree, so the resource-based literals can find their
            ' text when the main template is instantiated.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query string and cookie values as the page
            ' reads them.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' ASP.NET uses this per-type value when checking view state posted back to this page.
            Return -1072505602
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Defers to the base Page implementation, which runs the page life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

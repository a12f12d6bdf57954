' Builds the View Users page inside the iAdmin master: a profile drop-down that posts back on
' change, then a grid of users. The grid shows a serial number, user ID, name, profile and last
' login. FrameworkInitialize calls __BuildControlTree, which sets page options and registers
' __BuildControlContent1 for the mainContent placeholder. That builder creates the drop-down and
' grid and places them between static markup. The type implements IRequiresSessionState, so
' requests for this page get read-write session access.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class myadministrator_users_view_aspx
        Inherits Global.myAdministrator_Users_View
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Guards the one-time setup in New; once it is True, later instances reuse the shared
        ''' fields.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page, the master and their code files, attached to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Users/View.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Four slots, indices 0 to 3.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myAdministrator/Users/View.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Users/View.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction, outside the one-time block, because it concerns the
            ' current request.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control2(__ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim item As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControldrpProfile() As System.Web.UI.WebControls.DropDownList
            Dim dropDown As New System.Web.UI.WebControls.DropDownList()
            drpProfile = dropDown
            dropDown.TemplateControl = Me
            dropDown.ApplyStyleSheetSkin(Me)
            dropDown.ID = "drpProfile"
            ' Any change of selection posts back at once and raises
            ' drpProfile_SelectedIndexChanged.
            dropDown.AutoPostBack = True
            ' Each bound item shows DesiredName and posts ProfileID as its value.
            dropDown.DataTextField = "DesiredName"
            dropDown.DataValueField = "ProfileID"
            ' Bound items are appended after the "-" item instead of replacing it. Binding again
            ' after items were restored from view state adds them a second time.
            dropDown.AppendDataBoundItems = True
            __BuildControl__control2(dropDown.Items)
            AddHandler dropDown.SelectedIndexChanged, AddressOf drpProfile_SelectedIndexChanged
            Return dropDown
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As System.Web.UI.DataBoundLiteralControl
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                            ")
            literal.SetStaticString(1, vbCrLf & "                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control7
            Return literal
        End Function

        ''' <summary>
        ''' The grid has no paging here, so DataItemIndex + 1 is simply the row's position: the
        ''' first user shows 1.
        ''' </summary>
        Public Sub __DataBind__control7(sender As Object, e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim dataContainer As System.Web.UI.IDataItemContainer = CType(CObj(literal.BindingContainer), System.Web.UI.IDataItemContainer)
            literal.SetDataBoundString(0, System.Convert.ToString(dataContainer.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control6(__ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control8(__ctrl As System.Web.UI.WebControls.TableItemStyle)
            ' Fixes the serial-number column at 50 pixels.
            __ctrl.Width = New System.Web.UI.WebControls.Unit(50.0R, System.Web.UI.WebControls.UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' The grid calls __BuildControl__control6 for each row; Nothing means no values are
            ' extracted back.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "SR. No"
            __BuildControl__control8(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' Each DataField must name a column in the bound data, or binding the grid fails.
            field.DataField = "UserId"
            field.HeaderText = "User ID"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "UserName"
            field.HeaderText = "Name"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' Shows the stored ProfileID value itself, not the DesiredName the drop-down displays.
            field.DataField = "ProfileID"
            field.HeaderText = "Profile"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' No DataFormatString is set, so the date shows in its default string form.
            field.DataField = "LastLoginDate"
            field.HeaderText = "Last Login"
            Return field
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control4(__ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim serialField As System.Web.UI.WebControls.TemplateField = __BuildControl__control5()
            __ctrl.Add(serialField)
            Dim userIdField As System.Web.UI.WebControls.BoundField = __BuildControl__control9()
            __ctrl.Add(userIdField)
            Dim nameField As System.Web.UI.WebControls.BoundField = __BuildControl__control10()
            __ctrl.Add(nameField)
            Dim profileField As System.Web.UI.WebControls.BoundField = __BuildControl__control11()
            __ctrl.Add(profileField)
            Dim lastLoginField As System.Web.UI.WebControls.BoundField = __BuildControl__control12()
            __ctrl.Add(lastLoginField)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlgrdViewAllUsers() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grdViewAllUsers = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdViewAllUsers"
            ' Only the five fields above appear, whatever else the data holds.
            grid.AutoGenerateColumns = False
            __BuildControl__control4(grid.Columns)
            ' grd_OnRow runs as each row is created, including the header and footer rows, on the
            ' first binding and when rows are rebuilt on postback.
            AddHandler grid.RowCreated, AddressOf grd_OnRow
            Return grid
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(__ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(16501, 266, True))
            Dim profileList As System.Web.UI.WebControls.DropDownList = __BuildControldrpProfile()
            parser.AddParsedSubObject(profileList)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(16767, 355, True))
            Dim usersGrid As System.Web.UI.WebControls.GridView = __BuildControlgrdViewAllUsers()
            parser.AddParsedSubObject(usersGrid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As myadministrator_users_view_aspx)
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            ' Keeps the scroll position across postbacks, such as those fired by the profile
            ' drop-down.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "velveRia : View Users"
            Me.InitializeCulture()
            ' mainContent must match a ContentPlaceHolder ID in iAdmin.master.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' The control tree is built before file dependencies are attached and input validation
            ' is enabled.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so reading input that looks like markup throws.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1208107705
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

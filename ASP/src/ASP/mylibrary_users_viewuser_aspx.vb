' Builds the page that lists librarians in a GridView stored in grdLibrarians, which the
' code-behind binds to an array of users. The constructor records the virtual path and, once per
' application domain, the shared file dependency list. FrameworkInitialize builds the tree under
' Lib.master. The grid's columns, added in display order, are three bound fields and three
' template fields. The template fields give each row an Authorize link to Permission.aspx, a
' Delete command handled by grdLibrarians_Delete, and an Edit link to eUser.aspx.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_users_viewuser_aspx
        Inherits myLibrary_Users_ViewUser

        ''' <summary>
        ''' Shared flag so the dependency list is built once and reused by later instances.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Users/ViewUser.aspx"
            If Not __initialized Then
                ' Upper bound 3 gives four entries, indexes 0 to 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Users/ViewUser.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Users/ViewUser.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set per instance, outside the one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives only a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' A BoundField reads the property named by DataField from each bound item, so every
            ' Users item must expose UserID or binding fails.
            field.DataField = "UserID"
            field.HeaderText = "User ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "UserName"
            field.HeaderText = "User Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' No DataFormatString is set, so the last login value is shown with its default string
            ' conversion.
            field.DataField = "LastLoginDate"
            field.HeaderText = "Last Login Date"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.DataBoundLiteralControl
            ' Two static strings and one data-bound string are rendered as static 0, bound 0,
            ' static 1. For example, UserID 42 becomes <a
            ' href="Permission.aspx?UserID=42">Authorize</a>.
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""Permission.aspx?UserID=")
            literal.SetStaticString(1, """>Authorize</a>" & vbCrLf & "                ")
            ' The handler refills the bound slot each time the row is data-bound.
            AddHandler literal.DataBinding, AddressOf __DataBind__control8
            Return literal
        End Function

        Public Sub __DataBind__control8(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(literal.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Eval resolves UserID against the current row's data item. Convert.ToString turns
            ' Nothing into an empty string, leaving the link as Permission.aspx?UserID= with no
            ' value.
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("UserID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control8()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The template holds only this literal, so the Authorizations cell contains just the
            ' link.
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' Passing Nothing supplies no value-extraction method, so the template binds one way
            ' only. The builder runs __BuildControl__control7 once per row.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control7), Nothing)
            field.HeaderText = "Authorizations"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.LinkButton
            ' There is one of these buttons per row, so no page field holds it.
            Dim button As New System.Web.UI.WebControls.LinkButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            ' The ID lbtDelete repeats in every row, but each GridViewRow is a naming container,
            ' so the rendered IDs stay distinct.
            button.ID = "lbtDelete"
            ' Inside a GridView row, CommandName Delete makes the grid raise RowDeleting with that
            ' row's index.
            button.CommandName = "Delete"
            ' The delete postback proceeds without running page validation.
            button.CausesValidation = False
            button.Text = "Delete"
            ' The confirm result is returned: choosing Cancel returns false and stops the
            ' postback, so grdLibrarians_Delete does not run.
            button.OnClientClick = "return confirm('Are you certain you want to delete this User?');"
            Return button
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
        Private Function __BuildControl__control14() As System.Web.UI.DataBoundLiteralControl
            Dim literal As New System.Web.UI.DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' For example, UserID 7 yields <a href="eUser.aspx?UserID=7">Edit</a>, which getUser
            ' on eUser.aspx copies from the query string into hdnUserID.
            literal.SetStaticString(0, vbCrLf & "                    <a href=""eUser.aspx?UserID=")
            literal.SetStaticString(1, """>Edit</a>" & vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(literal.BindingContainer, System.Web.UI.IDataItemContainer)
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("UserID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control14()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            ' Add order is the left-to-right display order. With AutoGenerateColumns False, a
            ' column removed here simply disappears from the grid.
            Dim userIDColumn As System.Web.UI.WebControls.BoundField = __BuildControl__control3()
            __ctrl.Add(userIDColumn)
            Dim userNameColumn As System.Web.UI.WebControls.BoundField = __BuildControl__control4()
            __ctrl.Add(userNameColumn)
            Dim lastLoginColumn As System.Web.UI.WebControls.BoundField = __BuildControl__control5()
            __ctrl.Add(lastLoginColumn)
            Dim authorizeColumn As System.Web.UI.WebControls.TemplateField = __BuildControl__control6()
            __ctrl.Add(authorizeColumn)
            Dim deleteColumn As System.Web.UI.WebControls.TemplateField = __BuildControl__control9()
            __ctrl.Add(deleteColumn)
            Dim editColumn As System.Web.UI.WebControls.TemplateField = __BuildControl__control12()
            __ctrl.Add(editColumn)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdLibrarians() As System.Web.UI.WebControls.GridView
            Dim grid As New System.Web.UI.WebControls.GridView()
            grdLibrarians = grid
            grid.TemplateControl = Me
            ' SkinID is set before ApplyStyleSheetSkin because the skin applied from the theme is
            ' the one whose SkinID is gvData.
            grid.SkinID = "gvData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdLibrarians"
            ' Only the six columns built below appear, whatever other properties the bound items
            ' carry.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "UserID"
            ' The single key UserID is why grdLibrarians_Delete reads
            ' DataKeys(e.RowIndex).Values(0). The GridView keeps data keys in control state, so
            ' they survive the postback without rebinding.
            grid.DataKeyNames = keyNames
            grid.Width = New System.Web.UI.WebControls.Unit(614.0R, System.Web.UI.WebControls.UnitType.Pixel)
            __BuildControl__control2(grid.Columns)
            ' The grid has no DataSourceID, so a Delete command with no RowDeleting handler would
            ' make it throw. This handler does the deleting.
            AddHandler grid.RowDeleting, AddressOf grdLibrarians_Delete
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The grid sits alone in a single-cell table inside mainContent.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table>" & vbCrLf & "        <tr>" & vbCrLf & "            <td valign=""top"">" & vbCrLf & "                "))
            Dim grid As System.Web.UI.WebControls.GridView = __BuildControlgrdLibrarians()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_users_viewuser_aspx)
            ' Set during FrameworkInitialize so the master page is known before the init phase
            ' applies it.
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The keys must match placeholder IDs in Lib.master.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1660526681
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

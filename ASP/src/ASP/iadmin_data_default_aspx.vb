' Builds the server control tree for the import setup page and ties it to the code-behind class it
' inherits from. The constructor fills shared file-dependency state once per process.
' FrameworkInitialize then sets the string resource, builds the tree, registers those dependencies
' and validates request input, in that order. The tree fills two content regions of the admin
' master page: a table-name row with a Load button, a hidden detail panel for assembling a field
' list, and a grid of saved setups. Each builder assigns its control to the base-class field of
' the same name, so the code-behind's handlers work on these exact instances.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_data_default_aspx
        Inherits Global.iAdmin_Data_Default

        ''' <summary>
        ''' Guards the one-time setup of the two shared fields below; it is set only after the
        ''' dependency list has been wrapped, so a later instance skips the whole block.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set per instance, outside the shared block, and equal to the first dependency entry
            ' below.
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Data/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) makes four slots, indexes 0 to 3: the markup, the master
                ' page, its code file and this page's code file. Adding a file means raising the
                ' bound.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Data/Default.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.cs"
                dependencies(3) = "~/iAdmin/Data/Default.aspx.vb"
                ' The wrapped list lives in a shared field so FrameworkInitialize can hand the
                ' same object to every instance.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is set on every construction, not only inside the
            ' one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTable() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            ' Assigned before the remaining setup so the code-behind's txtTable field refers to
            ' this instance.
            txtTable = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtTable"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqTable() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim control As New System.Web.UI.WebControls.RequiredFieldValidator()
            reqTable = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "reqTable"
            ' ControlToValidate matches by ID string, so changing txtTable's ID would break this
            ' link without any build error.
            control.ControlToValidate = "txtTable"
            ' Group "sa" is shared with btnLoad and btnSave, so neither posts back while the table
            ' name is empty.
            control.ValidationGroup = "sa"
            control.ErrorMessage = "Required"
            control.SetFocusOnError = True
            Dim parser As System.Web.UI.IParserAccessor = control
            ' The child literal is the validator's inline marker shown beside the box when the
            ' check fails, while ErrorMessage holds the separate text.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnLoad = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnLoad"
            control.Text = "Load"
            control.CssClass = "button"
            control.ValidationGroup = "sa"
            AddHandler control.Click, AddressOf btnLoad_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtField() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtField = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtField"
            ' Fixed at 300 pixels.
            control.Width = New System.Web.UI.WebControls.Unit(300.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqField() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim control As New System.Web.UI.WebControls.RequiredFieldValidator()
            reqField = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "reqField"
            control.ControlToValidate = "txtField"
            ' Group "ad" ties this check to btnAdd alone, so Save and Load are not blocked by an
            ' empty field box.
            control.ValidationGroup = "ad"
            control.ErrorMessage = "Required"
            control.SetFocusOnError = True
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnAdd() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnAdd = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnAdd"
            control.Text = "Add"
            control.CssClass = "button"
            control.ValidationGroup = "ad"
            AddHandler control.Click, AddressOf btnAdd_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRem() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnRem = control
            control.ApplyStyleSheetSkin(Me)
            ' No ValidationGroup is set, so neither required-field check here blocks Remove; it
            ' can post back with an empty field box.
            control.ID = "btnRem"
            control.Text = "Remove"
            control.CssClass = "button"
            AddHandler control.Click, AddressOf btnRem_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblFields() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            lblFields = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblFields"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnSave = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnSave"
            control.Text = "Save"
            ' In group "sa", Save checks only the table name, not whether any fields were added.
            control.ValidationGroup = "sa"
            control.CssClass = "button"
            AddHandler control.Click, AddressOf btnSave_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDetail() As System.Web.UI.WebControls.Panel
            Dim control As New System.Web.UI.WebControls.Panel()
            pnlDetail = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "pnlDetail"
            ' Starts hidden; the Load handler shows it and the Save handler hides it again.
            control.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = control
            ' Literal markup and controls are appended in the order they render, so inserting a
            ' control means splitting the surrounding literal at that point.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <table class=""adminlist"">" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Field Name</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim fieldBox As System.Web.UI.WebControls.TextBox = __BuildControltxtField()
            parser.AddParsedSubObject(fieldBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim fieldValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqField()
            parser.AddParsedSubObject(fieldValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim addButton As System.Web.UI.WebControls.Button = __BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim removeButton As System.Web.UI.WebControls.Button = __BuildControlbtnRem()
            parser.AddParsedSubObject(removeButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                        "))
            Dim fieldsLabel As System.Web.UI.WebControls.Label = __BuildControllblFields()
            parser.AddParsedSubObject(fieldsLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tbody>" & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                        "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML that navigates in the browser without a postback, so no server
            ' handler or validation runs.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "            "))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' DataField must name a property of the objects bound to the grid.
            field.DataField = "TableName"
            field.HeaderText = "Table"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.DataBoundLiteralControl
            ' Two static strings and one bound string render as static 0, bound 0, static 1: a
            ' line break and indent, the Columns value, then ';' and a line break.
            Dim control As New System.Web.UI.DataBoundLiteralControl(2, 1)
            control.TemplateControl = Me
            control.SetStaticString(0, vbCrLf & "                    ")
            control.SetStaticString(1, ";" & vbCrLf & "                ")
            AddHandler control.DataBinding, AddressOf __DataBind__control6
            Return control
        End Function

        Public Sub __DataBind__control6(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            ' Eval reads "Columns" from the current row's data item; a stored value "a;b" shows as
            ' "a;b;" because static string 1 adds the semicolon.
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("Columns"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control6()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' The template calls __BuildControl__control5 once per row, so each row gets its own
            ' literal and its own DataBinding handler.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control5), Nothing)
            field.HeaderText = "Columns to Import"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim tableField As System.Web.UI.WebControls.BoundField = __BuildControl__control3()
            __ctrl.Add(tableField)
            Dim columnsField As System.Web.UI.WebControls.TemplateField = __BuildControl__control4()
            __ctrl.Add(columnsField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As System.Web.UI.WebControls.GridView
            Dim control As New System.Web.UI.WebControls.GridView()
            grd = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "grd"
            ' Automatic columns are off, so only the two columns added below appear.
            control.AutoGenerateColumns = False
            __BuildControl__control2(control.Columns)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The markup before the table-name box comes from the page's string resource rather
            ' than inline text; this only works because FrameworkInitialize sets the resource
            ' pointer before building the tree.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(27559, 320, True))
            Dim tableBox As System.Web.UI.WebControls.TextBox = __BuildControltxtTable()
            parser.AddParsedSubObject(tableBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim tableValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqTable()
            parser.AddParsedSubObject(tableValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim loadButton As System.Web.UI.WebControls.Button = __BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            ' The panel and grid are added after the entry table's closing tags, so they render
            ' below it.
            Dim detailPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDetail()
            parser.AddParsedSubObject(detailPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As System.Web.UI.WebControls.GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_data_default_aspx)
            ' The master page file is set here, during tree building, before the content templates
            ' are registered.
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names given must match ContentPlaceHolder IDs in the master page, or the content
            ' has nowhere to go.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must precede __BuildControlTree, since the resource-based literal reads from this
            ' pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when first read, including text box values on postback.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -267343364
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

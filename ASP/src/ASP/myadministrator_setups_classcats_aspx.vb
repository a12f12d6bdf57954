' Builds the control tree of the class-category setup page on top of the inherited page class, and
' wires its controls to that class's fields and handlers. The first constructor call caches a
' string resource and file dependencies in shared fields. FrameworkInitialize then attaches the
' resource, builds the tree and registers those dependencies, in that order. The tree fills two
' content regions of the master page: one holds a hidden ID field, and the other holds a form with
' a group drop-down, a description box, validators and Save, above a grid of categories. Each grid
' row links back to this page with its category and group IDs for editing, and has a delete button
' that asks for confirmation and raises the grid's RowDeleting event.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Implements IHttpHandler, so each request enters through ProcessRequest. The fields it
    ''' assigns (hdnID, grd and others) and the handlers it hooks (btnSave_Click, grd_Delete,
    ''' grd_OnRow, dopGroupID_SelectedIndexChanged) belong to the inherited class.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_classcats_aspx
        Inherits Global.myAdministrator_Setups_ClassCats
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set once the first constructor has filled the two fields below; because they are Shared,
        ''' every later instance of the page reuses the cached values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Opaque handle from ReadStringResource, handed back to SetStringResourcePointer with
        ''' offset 0 in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four paths listed in the constructor; FrameworkInitialize registers
        ''' it on every instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set outside the one-time block, so every instance gets its own virtual path, which
            ' relative paths such as the master page resolve against.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/ClassCats.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An upper bound of 3 gives four slots: the markup and code file of this page,
                ' plus those of the master page.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/ClassCats.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
                dependencies(3) = "~/myAdministrator/Setups/ClassCats.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, and this assignment runs on every
            ' construction, not only the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Stores the new control in the inherited hdnID field as well as returning it, so handlers
        ''' reach it through the field; each named builder below follows the same pattern.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            Me.hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = Me.__BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            Me.lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The theme skin is applied before Text is set, so the Text given here overrides any
            ' skinned Text.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Class Categories Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            Me.lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblGroups() As Label
            Dim ctrl As New Label()
            Me.lblGroups = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblGroups"
            ctrl.Text = "Class Group:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-Select-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopGroupID() As DropDownList
            Dim ctrl As New DropDownList()
            Me.dopGroupID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopGroupID"
            ' Items bound later take their text from Description and their value from GroupID of
            ' each data row.
            ctrl.DataTextField = "Description"
            ctrl.DataValueField = "GroupID"
            ' Keeps the -Select- item at the top when items are data-bound; without this, DataBind
            ' would clear it.
            ctrl.AppendDataBoundItems = True
            ' Each change of selection posts back and raises dopGroupID_SelectedIndexChanged,
            ' hooked below; a DropDownList does not validate on that postback by default.
            ctrl.AutoPostBack = True
            Me.__BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopGroupID_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' Refers to the drop-down by its ID within the same naming container, so renaming
            ' dopGroupID means changing this string too.
            ctrl.ControlToValidate = "dopGroupID"
            ctrl.ErrorMessage = "Required"
            ' The Validater group ties both validators to btnSave alone; other postbacks, such as
            ' a group change or a grid delete, skip them.
            ctrl.ValidationGroup = "Validater"
            Dim parser As IParserAccessor = ctrl
            ' The asterisk is the validator's inner text and is shown beside the field on failure,
            ' while ErrorMessage is the message kept for a summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim ctrl As New Label()
            Me.lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "Description:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDescription() As TextBox
            Dim ctrl As New TextBox()
            Me.txtDescription = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDescription"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            Me.RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "txtDescription"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validater"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ' A click validates only the Validater group before btnSave_Click runs; the Cancel
            ' input built beside it is plain HTML and never posts back.
            ctrl.ValidationGroup = "Validater"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As BoundField
            Dim field As New BoundField()
            ' Shows the raw GroupID value, not the group's description.
            field.DataField = "GroupID"
            field.HeaderText = "Group"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.DataField = "Description"
            field.HeaderText = "Description"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' Three static and two bound strings render interleaved: static 0, bound 0, static 1,
            ' bound 1, static 2.
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                <a href=""ClassCats.aspx?cID=")
            ctrl.SetStaticString(1, "&gID=")
            ctrl.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            ' The link values are filled in per row at DataBinding time, not when the control is
            ' built.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control9
            Return ctrl
        End Function

        ''' <summary>
        ''' Eval reads from the data item of the row being bound. With CategoryID CC01 and GroupID
        ''' G3, the row renders &lt;a href="ClassCats.aspx?cID=CC01&amp;gID=G3"&gt; around the
        ''' pencil image. A null or DBNull field converts to an empty ID in the link.
        ''' </summary>
        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("CategoryID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(MyBase.Eval("GroupID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control9()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method means this template returns no two-way bound
            ' values to the grid.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Not stored in a field, because each row gets its own copy; reach it through the
            ' row's controls.
            ctrl.ID = "lbtnDelete"
            ' confirm returns false when the user cancels, which stops the postback; on OK, the
            ' Delete command name makes the GridView raise RowDeleting.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = Me.__BuildControl__control12()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As DataControlFieldCollection)
            Dim groupField As BoundField = Me.__BuildControl__control5()
            __ctrl.Add(groupField)
            Dim descriptionField As BoundField = Me.__BuildControl__control6()
            __ctrl.Add(descriptionField)
            Dim editField As TemplateField = Me.__BuildControl__control7()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = Me.__BuildControl__control10()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            Me.grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Without this, the grid would also add a column for every field of the bound items,
            ' on top of these four.
            ctrl.AutoGenerateColumns = False
            ' An upper bound of 1 gives two key names, so DataKeys(rowIndex).Values(0) is
            ' CategoryID and Values(1) is SchoolID; both properties must exist on the bound items.
            Dim keyNames(1) As String
            keyNames(0) = "CategoryID"
            keyNames(1) = "SchoolID"
            ctrl.DataKeyNames = keyNames
            Me.__BuildControl__control4(ctrl.Columns)
            ' grd_Delete runs for each confirmed delete click. grd_OnRow runs for every row
            ' created, including header and footer, both on binding and when rows are rebuilt from
            ' view state.
            AddHandler ctrl.RowDeleting, AddressOf Me.grd_Delete
            AddHandler ctrl.RowCreated, AddressOf Me.grd_OnRow
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = Me.__BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = Me.__BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim groupsLabel As Label = Me.__BuildControllblGroups()
            parser.AddParsedSubObject(groupsLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim groupList As DropDownList = Me.__BuildControldopGroupID()
            parser.AddParsedSubObject(groupList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim groupValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(groupValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = Me.__BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descriptionBox As TextBox = Me.__BuildControltxtDescription()
            parser.AddParsedSubObject(descriptionBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim descriptionValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(descriptionValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = Me.__BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_classcats_aspx)
            ' These page settings are applied during FrameworkInitialize, before PreInit, which is
            ' the last point at which MasterPageFile may be set.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is initialized before either content template is registered.
            Me.InitializeCulture()
            ' The names headContent and mainContent must match ContentPlaceHolder IDs in
            ' iAdmin.master, or the page fails when the master is applied.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' On a page with a master page, anything outside the Content regions may only be
            ' whitespace, like these two literals.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The shared resource handle is attached before the tree is built, and the file
            ' dependencies are added afterwards, on every request.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query-string or cookie values that look like
            ' markup, such as a cID or gID from the edit links, raise an error when first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 985476962
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the staff positions setup page: an entry form and a grid of existing positions below it.
' The form has a position text box, a required Yes/No teacher choice and a Save button. Each
' builder stores its control in the inherited field of the same name. __BuildControlContent1 then
' adds the controls with table markup in render order, and __BuildControlTree registers that
' method as the mainContent template during FrameworkInitialize. The grid's template columns fill
' their literals during data binding from each row's Teach and PosID values. Delete links go
' through the grid's RowDeleting event to the inherited grd_Delete handler.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Handler type for ~/myRecords/Setups/Positions.aspx, with read-write session access. It holds
    ''' no logic of its own; the form and grid state lives in inherited fields and handlers.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_setups_positions_aspx
        Inherits Global.myRecords_Setups_Positions
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances. Once the first constructor has wrapped the dependency list,
        ''' later instances reuse __fileDependencies as it is.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set on each instance before the one-time shared setup, because every page object
            ' needs its own path.
            Me.AppRelativeVirtualPath = "~/myRecords/Setups/Positions.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Four entries: the page markup, the master page and the code file of each.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Setups/Positions.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Setups/Positions.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied to every instance, outside the one-time block.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Staff Possitions Setup"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ' This text refers to the "*" markers that __BuildControlContent1 places after the
            ' Position and Teacher Position labels.
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim ctrl As New Label()
            lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "Position"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPosition() As TextBox
            ' The text box is kept in the inherited txtPosition field so the Save and edit
            ' handlers work on the same instance.
            Dim ctrl As New TextBox()
            txtPosition = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPosition"
            ' The fixed 200-pixel width is set after the skin, so it replaces any width the skin
            ' gives.
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqDorm() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDorm"
            ctrl.ControlToValidate = "txtPosition"
            ctrl.ErrorMessage = "Position Required"
            ctrl.ValidationGroup = "Validater"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTeach() As Label
            Dim ctrl As New Label()
            lblTeach = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTeach"
            ctrl.Text = "Teacher Position?"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' Display text starts with a space to separate it from the radio button. The submitted
            ' value is the string "true".
            Dim item As New ListItem()
            item.Text = " Yes"
            item.Value = "true"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = " No"
            item.Value = "false"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control3()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control4()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradTeach() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radTeach = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radTeach"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqTeach() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqTeach = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqTeach"
            ctrl.ControlToValidate = "radTeach"
            ctrl.ErrorMessage = "Classification Required"
            ctrl.ValidationGroup = "Validater"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validater"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Position"
            field.DataField = "Position"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control9
            Return literal
        End Function

        ''' <summary>
        ''' Runs on each row's DataBinding. Eval reads "Teach" from the data item currently being
        ''' bound and passes it through FieldNames.getYesNo. The result is written, in the current
        ''' culture, into slot 0. Eval works only inside a data-binding context; calling it at any
        ''' other time throws.
        ''' </summary>
        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.getYesNo(Me.Eval("Teach")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As New TemplateField()
            ' No extract method is given, so the template is one-way: it renders values but
            ' returns none from the row.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "Teacher Position?"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""Positions.aspx?PosID=")
            literal.SetStaticString(1, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control12
            Return literal
        End Function

        ''' <summary>
        ''' Writes the row's PosID, converted with the current culture, into slot 0, between the
        ''' opening query string and the closing quote of the link.
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(Me.Eval("PosID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As LinkButton = __BuildControl__control15()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As New TemplateField()
            ' This template is also one-way. Each row builds its own delete button from it.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As DataControlFieldCollection)
            Dim positionField As BoundField = __BuildControl__control6()
            __ctrl.Add(positionField)
            Dim teachField As TemplateField = __BuildControl__control7()
            __ctrl.Add(teachField)
            Dim editField As TemplateField = __BuildControl__control10()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control13()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "PosID"
            ctrl.DataKeyNames = keyNames
            __BuildControl__control5(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf Me.grd_Delete
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hiddenId As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            ' This "*" after the label is only the visible required marker promised by lblinform.
            ' The validator performs the actual check.
            parser.AddParsedSubObject(New LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim positionBox As TextBox = __BuildControltxtPosition()
            parser.AddParsedSubObject(positionBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim positionValidator As RequiredFieldValidator = __BuildControlreqDorm()
            parser.AddParsedSubObject(positionValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim teachLabel As Label = __BuildControllblTeach()
            parser.AddParsedSubObject(teachLabel)
            parser.AddParsedSubObject(New LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim teachList As RadioButtonList = __BuildControlradTeach()
            parser.AddParsedSubObject(teachList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim teachValidator As RequiredFieldValidator = __BuildControlreqTeach()
            parser.AddParsedSubObject(teachValidator)
            ' An empty spacer row ends the body before the footer that holds the buttons.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_setups_positions_aspx)
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1313690185
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

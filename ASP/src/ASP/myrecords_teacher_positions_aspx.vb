' Builds the control tree for the staff positions page at ~/myRecords/Teacher/Positions.aspx. The
' page has a form with one required position text box and a save button, and a grid that lists
' positions with an edit link and a delete button on each row. FrameworkInitialize calls
' __BuildControlTree, which registers the content for the master page's "mainContent" placeholder.
' That content builder creates each control through its own builder method, which also stores the
' control in the matching field the code-behind uses. Event wiring connects the markup to the
' code-behind: btnSave's Click goes to btnSave_Click and the grid's RowDeleting goes to
' grd_Delete.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Derives from the code-behind class, so the fields assigned here (hdnID, txtPosition, grd and
    ''' the rest) are the same fields myRecords_Teacher_Positions reads and writes.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_positions_aspx
        Inherits Global.myRecords_Teacher_Positions

        ''' <summary>
        ''' Shared flag that guards the one-time setup in the constructor; because it is Shared, it
        ''' and the two fields below are common to every page instance in the application.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list, built once in the constructor and attached to each
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because each page object needs
            ' its own virtual path.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Teacher/Positions.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Declares four entries, indexes 0 to 3, since Dim x(3) in VB gives the upper
                ' bound, not the length.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/Positions.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Teacher/Positions.aspx.vb"
                ' Wrapped once here and reused by AddWrappedFileDependencies for every later
                ' instance.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Assigning the field before returning lets the code-behind reach the control, for
            ' example when getPos and clear set hdnID.Value; the caller then adds the returned
            ' control to the content tree.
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
            ' Applies the page theme's skin, if any, before the explicit properties below, so
            ' those explicit values take precedence over the skin.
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
            Dim ctrl As New TextBox()
            txtPosition = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPosition"
            ' Fixes the input box at 200 pixels wide.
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
            ' ControlToValidate refers to the control by ID, so it must match the "txtPosition" ID
            ' given in __BuildControltxtPosition within the same naming container.
            ctrl.ControlToValidate = "txtPosition"
            ctrl.ErrorMessage = "Position Required"
            ' Uses the same group as btnSave, so clicking Save runs this validator, and only
            ' validators in this group run.
            ctrl.ValidationGroup = "Validater"
            Dim parser As IParserAccessor = ctrl
            ' The "*" literal becomes the validator's rendered content and is shown in place of
            ' ErrorMessage when the field is empty.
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
            ' The code-behind handler inserts or updates the position, then rebinds the grid and
            ' clears the form.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Position ID"
            ' DataField names must match public properties on the StaffPositions items that
            ' fillData binds.
            field.DataField = "PosID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Position"
            field.DataField = "Position"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' Takes two static strings and one data-bound string, rendered as static 0, bound 0,
            ' static 1, so the PosID lands between href="Positions.aspx?PosID= and the closing
            ' quote.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    <a href=""Positions.aspx?PosID=")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                ")
            ' DataBinding fires for each row when the grid binds, which is when the bound slot
            ' gets filled.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control7
            Return ctrl
        End Function

        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Eval resolves "PosID" against the current row's data item. For example, a row with
            ' PosID 7 renders a link to Positions.aspx?PosID=7, and Page_Load in the code-behind
            ' reads that value to load the position into the form.
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("PosID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The grid calls this template build method once per data row, so each row gets its own
        ''' literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            ' The second argument is Nothing, so there is no two-way extraction: the template only
            ' renders, and nothing is read back from it.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every row repeats the ID "lbtnDelete"; each grid row is its own naming container,
            ' which keeps the rendered IDs distinct.
            ctrl.ID = "lbtnDelete"
            ' If the user cancels the confirm dialog, returning false stops the postback, so
            ' nothing is deleted.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' CommandName "Delete" makes the GridView raise RowDeleting for the row that holds
            ' this button, and that event is wired to grd_Delete.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control10()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' Adds the columns in display order: ID, position, edit link, delete button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim idField As BoundField = __BuildControl__control3()
            __ctrl.Add(idField)
            Dim positionField As BoundField = __BuildControl__control4()
            __ctrl.Add(positionField)
            Dim editField As TemplateField = __BuildControl__control5()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control8()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Turning off automatic columns means only the four columns added below appear; no
            ' columns are generated from the data item's properties.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "PosID"
            ' grd_Delete reads the deleted row's PosID from DataKeys(e.RowIndex), which holds
            ' values only because PosID is listed here.
            ctrl.DataKeyNames = keyNames
            __BuildControl__control2(ctrl.Columns)
            ' RowDeleting is handled directly because the grid is bound to an array, with no data
            ' source control to carry out the delete.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the mainContent content: the hidden ID, heading labels, the position input row,
        ''' Save and a plain Cancel button, then the grid. The literal strings between controls
        ''' carry the table markup, so controls and literals must stay in this order to produce
        ''' well-formed HTML.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim positionBox As TextBox = __BuildControltxtPosition()
            parser.AddParsedSubObject(positionBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validator As RequiredFieldValidator = __BuildControlreqDorm()
            parser.AddParsedSubObject(validator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>           " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML, so it goes to default.aspx without posting back or running
            ' validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_positions_aspx)
            ' The master page supplies the layout; this page contributes only the mainContent
            ' template plus a trailing line break.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The master page's placeholder with ID "mainContent" instantiates this template
            ' later, and that step is what calls __BuildControlContent1.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first; the tree is then built here, so every control field
            ' is set before the Init and Load events reach the code-behind.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Enables request validation, so form, query string and cookie values are checked when
            ' they are first read, including the PosID that Page_Load reads.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 638013597
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

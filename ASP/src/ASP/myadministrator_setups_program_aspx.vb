' Builds the page that sets up education programs. The page has a form with text boxes for the
' program name, program code and ID acronym, a Save button, and a grid that lists existing
' programs with edit links and delete buttons. FrameworkInitialize calls __BuildControlTree, which
' sets the master page and registers two content templates. The builder methods for those
' templates add literal HTML and controls in markup order through IParserAccessor. Each control
' builder also stores its control in a field inherited from myAdministrator_Setups_Program, so the
' base class handlers btnSave_Click, grd_Delete and grd_OnRow act on the same instances.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class for Program.aspx. It acts as its own HTTP handler and passes request processing
    ''' to the base page.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_program_aspx
        Inherits myAdministrator_Setups_Program
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the dependency list is built only by an instance that
        ''' finds it still False.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped dependency list from GetWrappedFileDependencies; FrameworkInitialize
        ''' attaches it to every page instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Sets the app-relative path on each instance; the first dependency entry repeats this
            ' same path.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Program.aspx"
            If Not __initialized Then
                ' An upper bound of 3 gives four entries: the page, the master page and each one's
                ' code-behind file.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/Program.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/Program.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, not only by the instance that fills the shared
            ' dependencies; ScriptTimeout is measured in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Assigning hdnID exposes the control to base-class code, and TemplateControl makes the
        ''' page the owner for path and naming resolution.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim field As New HiddenField()
            hdnID = field
            field.TemplateControl = Me
            field.ID = "hdnID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            ' The head content holds only the hidden field, wrapped in whitespace literals.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim lbl As New Label()
            lbTable = lbl
            lbl.TemplateControl = Me
            ' The skin is applied before Text is set, so the explicit Text below overrides any
            ' value the skin supplies.
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTable"
            lbl.Text = "Education Programs Setup"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim lbl As New Label()
            lblinform = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblinform"
            lbl.Text = "Columns marked (*) are Required"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim lbl As New Label()
            lbTitle = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTitle"
            lbl.Text = "Program Name"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtProgram() As TextBox
            Dim txt As New TextBox()
            txtProgram = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtProgram"
            ' Fixed at 200 pixels, matching txtProgCode; txtIDForm gets no width and keeps its
            ' default.
            txt.Width = New Unit(200.0R, UnitType.Pixel)
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqDorm() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            reqDorm = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "reqDorm"
            ' The ID is resolved within the same naming container; if txtProgram is renamed and
            ' this is not, the validator fails at runtime when it cannot find its control.
            validator.ControlToValidate = "txtProgram"
            validator.ErrorMessage = "Program Name Required"
            ' The group must match btnSave's ValidationGroup, because that button validates only
            ' the validators in its own group.
            validator.ValidationGroup = "Validater"
            Dim parser As IParserAccessor = validator
            ' The "*" becomes the validator's inline content and is shown next to the field. The
            ' ErrorMessage text is what a validation summary in the same group would show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPrCode() As Label
            Dim lbl As New Label()
            lblPrCode = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblPrCode"
            lbl.Text = "Program Code"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtProgCode() As TextBox
            Dim txt As New TextBox()
            txtProgCode = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtProgCode"
            txt.Width = New Unit(200.0R, UnitType.Pixel)
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIDForm() As TextBox
            Dim txt As New TextBox()
            txtIDForm = txt
            txt.TemplateControl = Me
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtIDForm"
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim btn As New Button()
            btnSave = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSave"
            btn.Text = "Save"
            btn.CssClass = "button"
            btn.ValidationGroup = "Validater"
            ' On postback the button validates the Validater group before raising Click, which
            ' runs btnSave_Click from the base class.
            AddHandler btn.Click, AddressOf btnSave_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildProgramNameColumn() As BoundField
            Dim column As New BoundField()
            ' Each DataField must name a column of the data the base class binds; if the named
            ' field is not in the row, binding raises an error.
            column.DataField = "ProgramName"
            column.HeaderText = "Program"
            Return column
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildProgramCodeColumn() As BoundField
            Dim column As New BoundField()
            column.DataField = "ProgramCode"
            column.HeaderText = "Program Code"
            Return column
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildIDFormatColumn() As BoundField
            Dim column As New BoundField()
            column.DataField = "IDFormat"
            column.HeaderText = "ID Form"
            Return column
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildEditLink() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot render as static 0, bound 0, static 1.
            ' For example, ProgramID 7 produces href="Program.aspx?ID=7".
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    <a href=""Program.aspx?ID=")
            literal.SetStaticString(1, """>" & vbCrLf & "                    <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                    </a>" & vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control8
            Return literal
        End Function

        Public Sub __DataBind__control8(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads the current data item of the row being bound, and the value is formatted
            ' with the current culture before it is placed in slot 0.
            literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ProgramID"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildEditTemplate(__ctrl As Control)
            Dim link As DataBoundLiteralControl = __BuildEditLink()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(link)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildEditColumn() As TemplateField
            Dim column As New TemplateField()
            ' Nothing is passed as the extract method, so this template contributes no two-way
            ' bound values on update.
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildEditTemplate), Nothing)
            column.HeaderText = "Edit"
            Return column
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildDeleteButton() As LinkButton
            Dim btn As New LinkButton()
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "lbtnDelete"
            ' The browser confirm result becomes the click's return value; choosing Cancel returns
            ' false and stops the postback.
            btn.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The GridView treats the "Delete" command as a row delete and raises RowDeleting.
            ' With no data source control, that event must be handled, and grd_Delete does this.
            btn.CommandName = "Delete"
            Dim parser As IParserAccessor = btn
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildDeleteTemplate(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim btn As LinkButton = __BuildDeleteButton()
            parser.AddParsedSubObject(btn)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildDeleteColumn() As TemplateField
            Dim column As New TemplateField()
            column.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildDeleteTemplate), Nothing)
            column.HeaderText = "Delete"
            Return column
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildGridColumns(__ctrl As DataControlFieldCollection)
            ' Columns are added in display order: name, code, ID format, edit, then delete.
            Dim nameColumn As BoundField = __BuildProgramNameColumn()
            __ctrl.Add(nameColumn)
            Dim codeColumn As BoundField = __BuildProgramCodeColumn()
            __ctrl.Add(codeColumn)
            Dim formatColumn As BoundField = __BuildIDFormatColumn()
            __ctrl.Add(formatColumn)
            Dim editColumn As TemplateField = __BuildEditColumn()
            __ctrl.Add(editColumn)
            Dim deleteColumn As TemplateField = __BuildDeleteColumn()
            __ctrl.Add(deleteColumn)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            ' Turning off auto-generation means only the five columns built below appear, with no
            ' extra column for each data field.
            grid.AutoGenerateColumns = False
            Dim keys(0) As String
            ' ProgramID is the row key, so grd_Delete can look up the key of the row whose Delete
            ' link was clicked.
            keys(0) = "ProgramID"
            grid.DataKeyNames = keys
            __BuildGridColumns(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf grd_Delete
            ' RowCreated fires for each row as it is created, both on first binding and when rows
            ' are rebuilt from view state on postback.
            AddHandler grid.RowCreated, AddressOf grd_OnRow
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The main content adds HTML literals and controls in the order the markup renders;
            ' changing the order of these calls changes the output layout.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("*</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim programBox As TextBox = __BuildControltxtProgram()
            parser.AddParsedSubObject(programBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim programValidator As RequiredFieldValidator = __BuildControlreqDorm()
            parser.AddParsedSubObject(programValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim codeLabel As Label = __BuildControllblPrCode()
            parser.AddParsedSubObject(codeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim codeBox As TextBox = __BuildControltxtProgCode()
            parser.AddParsedSubObject(codeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Acronym <em>For ID Generation</em>:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim idFormBox As TextBox = __BuildControltxtIDForm()
            parser.AddParsedSubObject(idFormBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates on the client, so it causes no postback
            ' and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As myadministrator_setups_program_aspx)
            ' The content templates below are keyed by "headContent" and "mainContent", which must
            ' match the ContentPlaceHolder IDs in this master page.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is initialized before the content templates are registered, so anything
            ' built afterwards sees the page's culture settings.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' A page that uses a master page accepts only whitespace outside its Content regions,
            ' which is why these literals hold only line breaks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first, then the control tree is built and the
            ' dependencies are attached. ValidateInput comes last; it makes later reads of form,
            ' query string and cookie values go through request validation.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed hash that identifies this page type to the framework.
            Return -767257195
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Passes directly to the base page, which runs the full page life cycle for the
            ' request.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

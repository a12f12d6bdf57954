' Builds the control tree for the external exams setup page: a form for exam name, organiser and
' notes with a Submit button, followed by a grid that lists exams with edit links and delete
' buttons. FrameworkInitialize calls BuildControlTree, which registers BuildMainContent as the
' template for the master page's "mainContent" placeholder. When that template runs, it calls the
' Build functions in order, and the order of AddParsedSubObject calls fixes the rendered HTML
' order. Each built control is also stored in the matching page field, and Submit clicks and grid
' row deletes are routed to btnSave_Click and grd_Delete.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myrecords_setups_externalext_aspx
        Inherits myRecords_Setups_ExternalExt
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page, so only the first constructed page builds the
        ''' dependency list and later pages skip that block.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Holds the result of GetWrappedFileDependencies, which FrameworkInitialize attaches to
        ''' each page instance on every request.
        ''' </summary>
        Private Shared fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' Gives the page its own app-relative location, against which relative paths such as
            ' the master file and the ../../images URLs are resolved.
            AppRelativeVirtualPath = "~/myRecords/Setups/ExternalExt.aspx"
            If Not initialized Then
                ' Upper bound 3 means four slots, indices 0 to 3, matching the four assignments
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Setups/ExternalExt.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Setups/ExternalExt.aspx.cs"
                fileDependencies = GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is measured in seconds and is assigned on every construction, not only
            ' in the one-time block.
            Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildHdnExamID() As HiddenField
            Dim ctrl As New HiddenField()
            ' The field is assigned before the control is configured, so code using hdnExamID sees
            ' this instance; no skin is applied to the hidden field.
            hdnExamID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnExamID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildLbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The theme skin is applied before ID and Text are set, so the values written
            ' afterwards override anything the skin supplies.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "External Exams Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildLblInform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildTxtExamName() As TextBox
            Dim ctrl As New TextBox()
            txtExamName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtExamName"
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate is matched by ID string, so it must equal the ID set in
            ' BuildTxtExamName; renaming one without the other breaks validation at run time.
            ctrl.ControlToValidate = "txtExamName"
            ctrl.ErrorMessage = "Required"
            ' Sharing the "Validator" group with btnSave means only the Submit button triggers
            ' these checks.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child literal becomes the validator's inline text, while "Required" is kept
            ' as ErrorMessage for summaries.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildTxtOrganisedBy() As TextBox
            Dim ctrl As New TextBox()
            txtOrganisedBy = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOrganisedBy"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ErrorMessage = "Required"
            ctrl.ControlToValidate = "txtOrganisedBy"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildTxtNotes() As TextBox
            Dim ctrl As New TextBox()
            txtNotes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNotes"
            ' MultiLine renders a textarea, and the fixed 50-pixel height limits how much of it is
            ' visible.
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Height = New Unit(50.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildBtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Submit"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            ' Because CausesValidation defaults to true, the "Validator" group is validated before
            ' btnSave_Click runs.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildExamNameField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Exam Name"
            ' DataField must match a column or property name of the grid's data source, or binding
            ' throws.
            field.DataField = "ExamName"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildOrganisedByField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Exam Organisation"
            field.DataField = "OrganisedBy"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildNotesField() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Notes"
            field.DataField = "Notes"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildEditLink() As DataBoundLiteralControl
            ' The arguments mean two static strings and one bound string, rendered as static 0,
            ' bound 0, static 1; for ExamID 7 the output contains
            ' href="ExternalExt.aspx?ExamID=7".
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "    <a href=""ExternalExt.aspx?ExamID=")
            literal.SetStaticString(1, """>" & vbCrLf & "    <img src=""../../images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "    </a>" & vbCrLf & "    ")
            AddHandler literal.DataBinding, AddressOf DataBindEditLink
            Return literal
        End Function

        Public Sub DataBindEditLink(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The binding container is the grid row, whose DataItem is the record currently being
            ' bound.
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads ExamID from the row's record and throws if the record has no such member;
            ' a null value converts to an empty string, leaving the link with no ID.
            literal.SetDataBoundString(0, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "ExamID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub BuildEditTemplate(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = BuildEditLink()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildEditField() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method means this template supplies no values back
            ' for two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildEditTemplate), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildDeleteButton() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' Returning the confirm result means choosing Cancel in the dialog stops the postback,
            ' so no delete is raised.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The "Delete" command name makes the GridView raise RowDeleting for this row, which
            ' is handled by grd_Delete.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub BuildDeleteTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = BuildDeleteButton()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildDeleteField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildDeleteTemplate), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub BuildGridColumns(ByVal columns As DataControlFieldCollection)
            Dim examNameField As BoundField = BuildExamNameField()
            ' Columns appear left to right in the order they are added here.
            columns.Add(examNameField)
            Dim organisedByField As BoundField = BuildOrganisedByField()
            columns.Add(organisedByField)
            Dim notesField As BoundField = BuildNotesField()
            columns.Add(notesField)
            Dim editField As TemplateField = BuildEditField()
            columns.Add(editField)
            Dim deleteField As TemplateField = BuildDeleteField()
            columns.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function BuildGrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With auto-generation off, the grid shows only the five columns added by
            ' BuildGridColumns.
            ctrl.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ExamID"
            ' The grid keeps each row's ExamID as its data key, so the delete handler can find the
            ' exam from the row index.
            ctrl.DataKeyNames = keyNames
            BuildGridColumns(ctrl.Columns)
            ' Only RowDeleting is wired here; the grid is not given a data source in this builder.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim examIDField As HiddenField = BuildHdnExamID()
            parser.AddParsedSubObject(examIDField)
            ' Static HTML and server controls are interleaved, and each AddParsedSubObject call
            ' appends to the container in render order.
            parser.AddParsedSubObject(New LiteralControl("   " & vbCrLf & "<table class=""adminlist"">" & vbCrLf & " <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = BuildLbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = BuildLblInform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "<tbody>" & vbCrLf & "<tr>" & vbCrLf & "<td>Exam Name</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim examNameBox As TextBox = BuildTxtExamName()
            parser.AddParsedSubObject(examNameBox)
            Dim examNameValidator As RequiredFieldValidator = BuildRequiredFieldValidator2()
            parser.AddParsedSubObject(examNameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Organised By</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim organisedByBox As TextBox = BuildTxtOrganisedBy()
            parser.AddParsedSubObject(organisedByBox)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "    "))
            Dim organisedByValidator As RequiredFieldValidator = BuildRequiredFieldValidator1()
            parser.AddParsedSubObject(organisedByValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Notes</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim notesBox As TextBox = BuildTxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New LiteralControl("    " & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tbody>" & vbCrLf & "<tfoot>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim saveButton As Button = BuildBtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates to Default.aspx on the client, so it
            ' never posts back or runs validators.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tfoot>" & vbCrLf & "</table>" & vbCrLf & " <p>&nbsp;</p>" & vbCrLf & "<hr />" & vbCrLf & "    "))
            Dim examGrid As GridView = BuildGrd()
            parser.AddParsedSubObject(examGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub BuildControlTree(ByVal page As myrecords_setups_externalext_aspx)
            ' MaintainScrollPositionOnPostBack restores the browser's scroll position after Submit
            ' or Delete posts back.
            page.MaintainScrollPositionOnPostBack = True
            ' The master page is set during FrameworkInitialize, before PreInit ends, which is the
            ' only point at which ASP.NET accepts a change to it.
            page.MasterPageFile = "~/myRecords/iRecord.master"
            page.Title = "Untitled Page"
            Me.InitializeCulture()
            ' "mainContent" must equal the ContentPlaceHolder ID in the master page; the template
            ' is instantiated later, when the master builds its placeholders.
            AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            ' Uses the list prepared in the constructor, which has always run by the time
            ' FrameworkInitialize is called.
            AddWrappedFileDependencies(fileDependencies)
            ' Turns on request validation, so reading form, query string or cookie values that
            ' contain markup-like input raises HttpRequestValidationException.
            Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for this page type, which ASP.NET uses when checking view
            ' state.
            Return -1073087310
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes straight to the base Page pipeline, which runs the full page life cycle for
            ' this handler.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

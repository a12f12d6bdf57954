' Builds the Terminal Report Settings administration page as a content page of the iAdmin master.
' The page lays out a table with a required drop-down of terminal reports, a hidden Gen. Exams
' panel, and Save and Cancel controls. The constructor records file dependencies once in shared
' fields. FrameworkInitialize then builds the control tree, registering two content templates
' whose builders emit literal HTML and server controls in document order. Each builder stores its
' control in the matching inherited field so base-class code such as btnSave_Click can reach it.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myadministrator_setups_termrep_aspx
        Inherits myAdministrator_Setups_TermRep
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance, so only the first page instance in the application domain
        ''' builds the dependency list; later instances skip that block.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The constructor sets this to Nothing and nothing else assigns it, so
        ''' SetStringResourcePointer always receives Nothing.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency list built once by the constructor and attached to every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/TermRep.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB arrays are sized by upper bound, so dependencies(3) has four slots, indexes 0
                ' to 3, one per file below; adding a file means raising the bound.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/TermRep.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/TermRep.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, not just the first. ScriptTimeout is in seconds, so
            ' 30000000 lets a request run about 347 days before the server aborts it.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' headContent receives only whitespace, so this page adds nothing to the master's head
            ' region.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbTable() As Label
            Dim lbl As New Label()
            ' Storing the label in the inherited lbTable field is what lets base-class code read
            ' or change it; every builder below does the same for its control.
            lbTable = lbl
            lbl.TemplateControl = Me
            ' The skin is applied before the properties below are set, so those explicit values
            ' override any skin values.
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTable"
            lbl.Text = "Terminal Report Settings"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblinform() As Label
            Dim lbl As New Label()
            lblinform = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblinform"
            lbl.Text = "Columns marked (*) are Required"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbTitle() As Label
            Dim lbl As New Label()
            lbTitle = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lbTitle"
            lbl.Text = "Default Terminal Report:"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-Select-"
            ' The empty value matches reqType's InitialValue, so leaving this placeholder selected
            ' fails validation.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldopTermReps() As DropDownList
            Dim ddl As New DropDownList()
            dopTermReps = ddl
            ddl.TemplateControl = Me
            ddl.ApplyStyleSheetSkin(Me)
            ddl.ID = "dopTermReps"
            ddl.DataValueField = "ID"
            ddl.DataTextField = "Name"
            ' Keeps -Select- at the top when the list is data-bound; without it binding would drop
            ' the placeholder and the required check would lose its empty choice. Bound rows take
            ' their value from ID and text from Name.
            ddl.AppendDataBoundItems = True
            __BuildControl__control2(ddl.Items)
            Return ddl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlreqType() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            reqType = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "reqType"
            validator.ErrorMessage = "Required"
            ' Validation fails while the drop-down's selected value equals this empty string, that
            ' is, while -Select- is chosen.
            validator.InitialValue = ""
            validator.ControlToValidate = "dopTermReps"
            ' Only controls in the Validator group, here btnSave, trigger this check.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' The asterisk becomes the validator's inner text, so it is shown beside the list on
            ' failure while ErrorMessage is what a validation summary would show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblGenExam() As Label
            Dim lbl As New Label()
            lblGenExam = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "lblGenExam"
            lbl.Text = "Gen. Exams?"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkGenExam() As CheckBox
            Dim chk As New CheckBox()
            chkGenExam = chk
            chk.ApplyStyleSheetSkin(Me)
            chk.ID = "chkGenExam"
            Return chk
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlpnlGenExams() As Panel
            Dim pnl As New Panel()
            pnlGenExams = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlGenExams"
            ' Starts hidden, so the label, checkbox and their td cells render only after Visible
            ' is set to True.
            pnl.Visible = False
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim genExamLabel As Label = __BuildControllblGenExam()
            parser.AddParsedSubObject(genExamLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim genExamCheck As CheckBox = __BuildControlchkGenExam()
            parser.AddParsedSubObject(genExamCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    "))
            Return pnl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As Button
            Dim btn As New Button()
            btnSave = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSave"
            btn.Text = "Save"
            btn.CssClass = "button"
            btn.ValidationGroup = "Validator"
            ' CausesValidation keeps its default, so the Validator group is validated before Click
            ' raises btnSave_Click; the event still fires on a server-side failure, so the handler
            ' needs IsValid to know the outcome.
            AddHandler btn.Click, AddressOf Me.btnSave_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Literals and controls are added in document order, so reordering these calls
            ' reorders the rendered HTML and breaks the table's tag nesting.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim termRepsList As DropDownList = __BuildControldopTermReps()
            parser.AddParsedSubObject(termRepsList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim typeValidator As RequiredFieldValidator = __BuildControlreqType()
            parser.AddParsedSubObject(typeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                    "))
            Dim genExamsPanel As Panel = __BuildControlpnlGenExams()
            parser.AddParsedSubObject(genExamsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "               </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML rather than a server Button, so it navigates to default.aspx in
            ' the browser with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_termrep_aspx)
            ' The master page is set while the tree is built, before the content templates below
            ' are registered against it.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The keys must match the master page's placeholder IDs; each builder runs only when
            ' its placeholder instantiates the template.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: base initialization first, then the control tree, then the shared
            ' dependencies, and finally request validation so form, query and cookie values are
            ' checked for markup-like input when read.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type, identical for every instance.
            Return 1869663930
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Delegates to the base class, which runs the whole page lifecycle, including
            ' FrameworkInitialize and the Save click handling.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

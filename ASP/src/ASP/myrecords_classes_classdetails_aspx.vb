' Builds the Student Class Details page. It shows a form where a student ID is entered and
' checked, a Display button that posts back to the inherited btnFind_Click handler, and a column
' of labels for the student's name, dormitory, scholarship, class, academic year and term. Each
' builder method creates one control and assigns it to the inherited field of the same name, so
' base-class code can reach it. It then returns the control, and __BuildControlContent1 places it
' between literal HTML fragments in document order. The content fills the iRecord master's
' mainContent placeholder, and the page takes part in session state through IRequiresSessionState.
Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myrecords_classes_classdetails_aspx
    Inherits Global.myRecords_Classes_ClassDetails
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Every instance shares these fields, so only the first page object constructed builds and
    ''' wraps the dependency array, and later instances reuse it.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        AppRelativeVirtualPath = "~/myRecords/Classes/ClassDetails.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            Dim dependencies(3) As String
            dependencies(0) = "~/myRecords/Classes/ClassDetails.aspx"
            dependencies(1) = "~/myRecords/iRecord.master"
            dependencies(2) = "~/myRecords/iRecord.master.vb"
            dependencies(3) = "~/myRecords/Classes/ClassDetails.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' The timeout is set on every construction, not only the first, so it applies to each
        ' request this page serves.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' EnableViewState is off, so text set on one request is not carried into the next postback and
    ''' must be set again whenever the message should show.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        ' The inherited field is assigned before the control is configured so the base class can
        ' reach the label by name; every builder below follows the same pattern.
        lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Visible is False, so none of the panel's markup, including the error label, is rendered
    ''' until code sets the panel visible.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
        Dim ctrl As New System.Web.UI.WebControls.Panel()
        pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        ' The label sits between the opening and closing list markup, so its text renders inside
        ' the ul of the error block.
        Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        ctrl.Font.Bold = True
        Return ctrl
    End Function

    ''' <summary>
    ''' The validator finds its target by the text box's ID string, so that ID and ControlToValidate
    ''' must stay identical. Its ValidationGroup of "Validator" matches btnFind, so that button's
    ''' postback triggers the check.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The literal child becomes the validator's displayed text, so an asterisk appears beside
        ' the empty box; ErrorMessage "Required" is the text a validation summary would use.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Display"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        ctrl.Width = New System.Web.UI.WebControls.Unit(52.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ' Click is routed to btnFind_Click from the base page. Server-side validation for the
        ' "Validator" group runs before this handler is raised. The handler is still raised when
        ' validation fails, unless client script stopped the postback.
        AddHandler ctrl.Click, AddressOf btnFind_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' This label and the other value labels after it start with no text, so anything they show
    ''' comes from code that sets Text on the inherited fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblName() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblDorm() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblDorm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDorm"
        Return ctrl
    End Function

    ''' <summary>
    ''' The ID lblScholraship must match the inherited field name letter for letter, because the
    ''' assignment above and any lookup by ID rely on that spelling.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblScholraship() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblScholraship = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblScholraship"
        Return ctrl
    End Function

    ''' <summary>
    ''' Label1 is the only label here with fixed text, and it serves as the caption for the lblClass
    ''' row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLabel1() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Label1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Current Class:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblClass() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblClass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblClass"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblAccYear() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblAccYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAccYear"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblTerm() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTerm"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the mainContent region in document order. Each literal fragment and control is
    ''' appended to the container in the order it renders, so moving a call reorders the HTML and
    ''' can split a table row or cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        ' The Search link further down calls popSecondaryLarge, so a script that defines it must
        ' be loaded before the link is clicked; this tag is the only script reference in the
        ' region.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Student Class Details" & vbCrLf & "</div>" & vbCrLf))
        Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<div>" & vbCrLf & "<table class=""adminlist"">" & vbCrLf & "<tr>" & vbCrLf & "<td >Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim studentIdBox As System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        Dim studentIdValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(studentIdValidator)
        ' The Search link is plain HTML that opens a student search window with lookup=Y in the
        ' query string. It does not post back and does not trigger the validator.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                            " & vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
        Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Student Name</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
        Dim nameLabel As System.Web.UI.WebControls.Label = __BuildControllblName()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Dormitory</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
        Dim dormLabel As System.Web.UI.WebControls.Label = __BuildControllblDorm()
        parser.AddParsedSubObject(dormLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Scholarship</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
        Dim scholarshipLabel As System.Web.UI.WebControls.Label = __BuildControllblScholraship()
        parser.AddParsedSubObject(scholarshipLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
        Dim classCaption As System.Web.UI.WebControls.Label = __BuildControlLabel1()
        parser.AddParsedSubObject(classCaption)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim classLabel As System.Web.UI.WebControls.Label = __BuildControllblClass()
        parser.AddParsedSubObject(classLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                </tr>     " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
        Dim yearLabel As System.Web.UI.WebControls.Label = __BuildControllblAccYear()
        parser.AddParsedSubObject(yearLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
        Dim termLabel As System.Web.UI.WebControls.Label = __BuildControllblTerm()
        parser.AddParsedSubObject(termLabel)
        ' The Back button is a plain HTML input that goes to Default.aspx through script, so it
        ' bypasses both validation and postback.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    &nbsp;</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf & "</div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the master page before the content is added. MasterPageFile can only be assigned up to
    ''' the PreInit stage of the page life cycle, and this method runs earlier than that.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal page As myrecords_classes_classdetails_aspx)
        page.MasterPageFile = "~/myRecords/iRecord.master"
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The template is created later by the master's mainContent placeholder, which passes
        ' itself to __BuildControlContent1 as the container.
        AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As System.Web.UI.IParserAccessor = page
        ' This whitespace sits outside any Content region and is added directly to the page.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Builds the control tree and registers the four wrapped file dependencies. It then calls
    ''' Request.ValidateInput, after which reading the form, query string or cookies raises an error
    ''' for any value that request validation flags.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value that identifies this page type to the framework.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -2031620491
    End Function

    ''' <summary>
    ''' Passes the request to the base implementation, which runs the full page life cycle,
    ''' including FrameworkInitialize and the btnFind click handling.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

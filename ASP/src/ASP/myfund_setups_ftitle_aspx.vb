' Builds the page that edits a fund title. It places a heading, a required-field notice, a title
' text box with a required-field check, a Save button and a client-side Cancel button into the
' "mainContent" area of the iFund master page. The constructor records the page path and, once per
' type through shared fields, the file dependency list. FrameworkInitialize then builds the
' control tree, registers those dependencies and turns on request validation, in that order. Each
' control is also stored in the matching inherited field so that the inherited handlers, such as
' btnSave_Click, can reach it.
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myfund_setups_ftitle_aspx
    Inherits myFund_Setups_fTitle
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance; it becomes True after the first constructor, so the dependency
    ''' list is built once per type rather than once per request.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Handed to SetStringResourcePointer in FrameworkInitialize, which is the source for the
    ''' resource-based literal added in __BuildControlContent2.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped dependency list built once in the constructor and reused by every request through
    ''' AddWrappedFileDependencies.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/myFund/Setups/fTitle.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' An upper bound of 3 gives four slots, indexes 0 to 3: the page, the master page and
            ' the two code files.
            Dim dependencies(3) As String
            dependencies(0) = "~/myFund/Setups/fTitle.aspx"
            dependencies(1) = "~/myFund/iFund.master"
            dependencies(2) = "~/myFund/iFund.master.cs"
            dependencies(3) = "~/myFund/Setups/fTitle.aspx.cs"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds and is set again on every construction, not only
        ' the first.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before ID and Text are set, so the values assigned below
        ' take priority over any skin values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Fund Title"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "Columns marked (*) are Required"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblName() As Label
        Dim ctrl As New Label()
        Me.lblName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblName"
        ctrl.Text = "Fund Title"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtName() As TextBox
        Dim ctrl As New TextBox()
        Me.txtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ' Fixed width of 560 pixels for the title entry.
        ctrl.Width = New Unit(560.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlreqInfo() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        Me.reqInfo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqInfo"
        ' Links to the text box by its ID string, so renaming "txtName" without also changing this
        ' would break the check.
        ctrl.ControlToValidate = "txtName"
        ctrl.ErrorMessage = "Required"
        ctrl.SetFocusOnError = True
        ' Group "st" matches btnSave, so only a Save click runs this check.
        ctrl.ValidationGroup = "st"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The asterisk is the validator's inner content, and it is shown in place of ErrorMessage
        ' when the title is empty.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        Me.btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "st"
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The order of AddParsedSubObject calls is the render order, so the HTML fragments and
        ' controls interleave exactly as the table markup needs.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "    <table class=""adminlist"">" & vbCrLf & _
            "        <thead>" & vbCrLf & _
            "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = Me.__BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & _
            "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = Me.__BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & _
            "        </thead>" & vbCrLf & _
            "        <tbody>" & vbCrLf & _
            "            <tr>" & vbCrLf & _
            "                <td>* "))
        Dim nameLabel As Label = Me.__BuildControllblName()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & _
            "                <td>" & vbCrLf & _
            "                    "))
        Dim nameBox As TextBox = Me.__BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim nameRequired As RequiredFieldValidator = Me.__BuildControlreqInfo()
        parser.AddParsedSubObject(nameRequired)
        ' Adds markup read from the page's string resource at offset 174031 with a length of 293,
        ' between the validator and the Save button.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(174031, 293, True))
        Dim saveButton As Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates to default.aspx in the browser, so it
        ' causes no postback and no validation.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & _
            "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & _
            "                </td>" & vbCrLf & _
            "            </tr>" & vbCrLf & _
            "        </tfoot>" & vbCrLf & _
            "    </table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_ftitle_aspx)
        ' The master page must be set while the tree is built, before the master is loaded; the
        ' content names below must match its placeholders.
        __ctrl.MasterPageFile = "~/myFund/iFund.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' Only a builder is registered here; the content is instantiated later inside the master's
        ' placeholders.
        Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before __BuildControlTree, because the tree reads a literal from this resource.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Marks the request collections so that form, query string and cookie values are checked
        ' for markup-like input when first read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -238319559
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

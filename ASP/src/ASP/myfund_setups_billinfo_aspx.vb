' Builds the BillInfo page's control tree at run time. The constructor records the page's virtual
' path and, once per application domain, the source files the page depends on. FrameworkInitialize
' then attaches the master page and registers two content templates, headContent and mainContent.
' Their build methods create each server control, store it in the matching protected field of
' myFund_Setups_BillInfo, and add it between literal markup. The fields are set only while these
' templates run, so the inherited Page_Load and btnSave_Click need the tree to be built first.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_setups_billinfo_aspx
        Inherits myFund_Setups_BillInfo

        ''' <summary>
        ''' This field is shared by all instances. It becomes True after the first constructor fills
        ''' fileDependencies, so later instances reuse that list instead of rebuilding it.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myFund/Setups/BillInfo.aspx"
            If Not initialized Then
                stringResource = Nothing
                ' An upper bound of 3 gives four slots, indices 0 through 3, one for each path
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Setups/BillInfo.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Setups/BillInfo.aspx.vb"
                ' This wrapped list is handed back to AddWrappedFileDependencies in every
                ' FrameworkInitialize call.
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' This line sits outside the once-only block, so it runs for every page instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            ' The control goes into the inherited field before it is returned, which is how the
            ' code-behind methods reach it.
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before ID and Text are set, so the values set after
            ' it take precedence over the skin's values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Additional Bill Information"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControllblName() As Label
            Dim ctrl As New Label()
            lblName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblName"
            ctrl.Text = "Text"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControltxtName() As TextBox
            Dim ctrl As New TextBox()
            txtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' Both sizes are in pixels, 560 by 101. In MultiLine mode the box renders as a
            ' textarea.
            ctrl.Width = New Unit(560.0, UnitType.Pixel)
            ctrl.Height = New Unit(101.0, UnitType.Pixel)
            ctrl.TextMode = TextBoxMode.MultiLine
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlreqInfo() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqInfo"
            ' This must match the ID given in BuildControltxtName. If either name changes alone,
            ' the validator cannot find the box.
            ctrl.ControlToValidate = "txtName"
            ctrl.ErrorMessage = "Required"
            ctrl.SetFocusOnError = True
            ' Group "st" is also set on btnSave, so the Save button triggers this validator.
            ctrl.ValidationGroup = "st"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child becomes the validator's displayed text beside the box, while
            ' ErrorMessage holds "Required".
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "st"
            ' Click is wired to btnSave_Click, which is declared in the base class.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' The literal markup opens the table and its header. The labels and inputs below are
            ' slotted between fixed HTML fragments, in document order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>* "))
            Dim nameLabel As Label = BuildControllblName()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim infoValidator As RequiredFieldValidator = BuildControlreqInfo()
            parser.AddParsedSubObject(infoValidator)
            ' The markup between the validator and the Save button is read from the page's string
            ' resource by offset and length, not from an inline string. It therefore depends on
            ' SetStringResourcePointer having run in FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(174600, 293, True))
            Dim saveButton As Button = BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML input that navigates to default.aspx in the browser. It never
            ' posts back, so neither validation nor saving happens.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>    " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal target As myfund_setups_billinfo_aspx)
            ' The master page has to be set here, during initialization. The template names below
            ' must match placeholder IDs in iFund.master.
            target.MasterPageFile = "~/myFund/iFund.master"
            target.Title = "Untitled Page"
            ' Culture is initialized before any templates are registered.
            Me.InitializeCulture()
            ' Only a builder is registered here. BuildControlContent1 and BuildControlContent2 run
            ' later, when the master instantiates its placeholders.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent2)))
            Dim parser As IParserAccessor = target
            ' These literals are whitespace that lies outside the two content regions.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' This must come before BuildControlTree, because the resource-based literal in
            ' BuildControlContent2 reads from this pointer.
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' This turns on request validation for the posted form, query string and cookies.
            ' Values are checked when those collections are read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for this page type.
            Return 609519225
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base class unchanged.
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

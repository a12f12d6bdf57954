' Builds the control tree for the change-remark page at ~/myTeacher/Remarks/chRemark.aspx on top
' of its base page class. Four hidden fields go into the master page's headContent placeholder. A
' table with a title label, an info label, a remark drop-down, a Save button and a plain HTML
' Cancel button goes into mainContent. The constructor computes the file dependencies once, in
' shared fields. FrameworkInitialize then builds the tree, registers those dependencies and turns
' on request validation. Every builder stores its new control in the inherited member of the same
' name, so the base-class handlers such as btnSave_Click can read and fill those controls after
' the tree exists.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_remarks_chremark_aspx
        Inherits myTeacher_Remarks_chRemark

        ''' <summary>
        ''' Shared across all instances of this page type, so the dependency list below is built
        ''' only when the first instance is constructed; later instances skip the block.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing; it is handed to SetStringResourcePointer in FrameworkInitialize for every
        ''' instance.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list kept once per type and added to each instance's dependencies in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because the virtual path is
            ' per-instance state on the base page.
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Remarks/chRemark.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' VB array bounds are upper indexes, so (3) gives four slots, 0 through 3,
                ' matching the four paths assigned below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Remarks/chRemark.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Remarks/chRemark.aspx.cs"
                ' Wrapped once here and cached in the shared field so that later constructions
                ' reuse the same object instead of rebuilding it.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' HttpServerUtility.ScriptTimeout is in seconds; it is assigned on each construction,
            ' not only inside the one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Storing the control in the inherited member before returning is what lets the
            ' base-class code read or set its Value; TemplateControl = Me ties it to this page for
            ' path resolution.
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnRemarkID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Same pattern as hdnStudentID: the inherited hdnRemarkID member refers to this
            ' instance once the headContent template has run.
            hdnRemarkID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnRemarkID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClass() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClass"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
            ' The container is the content control for headContent; through IParserAccessor,
            ' children are added as if parsed from markup, and the order of AddParsedSubObject
            ' calls is the render order, so the whitespace literals sit between the hidden fields
            ' exactly as laid out.
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim studentField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim remarkField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnRemarkID()
            parser.AddParsedSubObject(remarkField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim termField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim classField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnClass()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblTitle() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblTitle = ctrl
            ctrl.TemplateControl = Me
            ' Applies the page's style sheet theme skin to the label before its ID is set; labels
            ' and the other visible controls get this call, the hidden fields do not.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTitle"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblOtherInfo() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblOtherInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblOtherInfo"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopRemark() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            dopRemark = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopRemark"
            ' No static items are added, so the list stays empty until code binds a data source;
            ' each item then takes its value from the DetailID column and its text from the Remark
            ' column.
            ctrl.DataValueField = "DetailID"
            ctrl.DataTextField = "Remark"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ' Clicking Save posts back and raises Click, which runs btnSave_Click from the base
            ' class; the button sets no ValidationGroup.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            ' Opens the table; the title label is placed inside a header cell spanning both
            ' columns, and the following literals close that cell and open the info row.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
            Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllblTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim otherInfoLabel As System.Web.UI.WebControls.Label = __BuildControllblOtherInfo()
            parser.AddParsedSubObject(otherInfoLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Select Remark:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim remarkList As System.Web.UI.WebControls.DropDownList = __BuildControldopRemark()
            parser.AddParsedSubObject(remarkList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates to Default.aspx in the same folder on
            ' the client, so no postback happens and btnSave_Click never runs for it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As myteacher_remarks_chremark_aspx)
            ' The content templates added next are matched by name to placeholders in this master
            ' page, so "headContent" and "mainContent" must exist there.
            ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Only a builder delegate is registered here; __BuildControlContent1 runs later, when
            ' the content is instantiated into the master's placeholder.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: base initialization first, then the string resource pointer, then the
            ' tree, so that dependencies and validation are set on a fully built page.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks Form, QueryString and Cookies for validation, so a value the framework deems
            ' dangerous raises an exception when that collection is first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for this page type rather than computing one.
            Return -1493151306
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page's processing, which runs the page life
            ' cycle including FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

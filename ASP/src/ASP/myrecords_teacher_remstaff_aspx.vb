' Builds a page under the iRecord master for looking up a staff member by ID and removing them.
' The main region has a hidden staff ID, an error panel, an ID text box with a Search popup link
' and a Load button, and a staff-info panel that shows name and phone with Remove and Cancel
' buttons. Both panels start hidden, so only the lookup row renders unless inherited code sets
' either panel's Visible to True. FrameworkInitialize points the page at its string resource
' before building the tree, because the staff-info panel's opening markup is read through that
' resource.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_remstaff_aspx
        Inherits Global.myRecords_Teacher_RemStaff
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set True by the first instance so later instances reuse the shared fields.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' The dependency list is built once and attached to every request in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myRecords/Teacher/RemStaff.aspx"
            ' The block is not synchronised; concurrent first requests may each run it, writing
            ' identical values.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/RemStaff.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Teacher/RemStaff.aspx.cs"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The value is in seconds, which is about 347 days, and it is reapplied on every
            ' construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives only a line break, so this page puts nothing visible in that
            ' region.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStaffID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' The hidden field's value is posted back with the form, so whatever inherited code
            ' stores here is available on the next request.
            hdnStaffID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStaffID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, text set on lblError in one request is gone by the next
            ' postback unless it is set again, so an old message never carries over.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' A hidden Panel renders none of its children, so the error list and lblError stay out
            ' of the HTML until Visible becomes True.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" &
                vbCrLf & "        <dt class=""error"">Error</dt>" &
                vbCrLf & "            <dd class=""error message fade"">" &
                vbCrLf & vbTab & "            <ul>" &
                vbCrLf & "                    "))
            ' The label sits inside the list markup of the error block, so its text appears under
            ' the Error heading.
            Dim errorLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" &
                vbCrLf & "            </dd>" &
                vbCrLf & "    </dl>" &
                vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTeacherID() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            ' Holds the staff ID entered by the user; as a TextBox its posted text survives
            ' postbacks.
            txtTeacherID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTeacherID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnLoad = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnLoad"
            ctrl.Text = "Load"
            ctrl.CssClass = "button"
            ' This page has no validators, so a click on Load always reaches btnLoad_Click.
            AddHandler ctrl.Click, AddressOf Me.btnLoad_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblStaffName() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblStaffName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblStaffName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPhone() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblPhone = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPhone"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnRemove() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnRemove = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnRemove"
            ctrl.Text = "Remove"
            ctrl.CssClass = "button"
            ' confirm returns false when the user cancels, and returning false stops the postback,
            ' so btnRemove_Click runs only after the user accepts the prompt.
            ctrl.OnClientClick = "return confirm('Are you Sure?')"
            AddHandler ctrl.Click, AddressOf Me.btnRemove_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlStaffInfo() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlStaffInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlStaffInfo"
            ' Hidden at first, so the name, phone and Remove button render only once inherited
            ' code shows the panel.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The panel's opening markup is taken from the page string resource by offset and
            ' length, not from a literal, which is why SetStringResourcePointer must run before
            ' the tree is built.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59020, 363, True))
            Dim staffNameLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblStaffName()
            parser.AddParsedSubObject(staffNameLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" &
                vbCrLf & "                </tr>" &
                vbCrLf & "                <tr>" &
                vbCrLf & "                    <td>Phone:</td>" &
                vbCrLf & "                    <td>" &
                vbCrLf & "                        "))
            ' The phone label follows the name label inside the same table, between fixed row
            ' markup.
            Dim phoneLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblPhone()
            parser.AddParsedSubObject(phoneLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" &
                vbCrLf & "                </tr>" &
                vbCrLf & "            </tbody>" &
                vbCrLf & "            <tfoot>" &
                vbCrLf & "                <tr>" &
                vbCrLf & "                    <td colspan=""2"">" &
                vbCrLf & "                        "))
            Dim removeButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnRemove()
            parser.AddParsedSubObject(removeButton)
            ' Cancel is a plain HTML button that changes the browser location to default.aspx in
            ' the current folder with no postback, so no server handler runs.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <input id=""bCancel"" type=""button"" value=""Cancel"" class=""button"" onclick=""self.location='default.aspx'"" />" &
                vbCrLf & "                    </td>" &
                vbCrLf & "                </tr>" &
                vbCrLf & "            </tfoot>" &
                vbCrLf & "        </table>" &
                vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Scripts.js is emitted ahead of the Search link in the same region.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" &
                vbCrLf & vbCrLf & "    "))
            Dim staffIdField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnStaffID()
            parser.AddParsedSubObject(staffIdField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim errorPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""admintable"">" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Staff ID:</td>" &
                vbCrLf & "            <td colspan=""4"">" &
                vbCrLf & "                "))
            Dim teacherIdBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtTeacherID()
            parser.AddParsedSubObject(teacherIdBox)
            ' The Search link opens the staff search page with lookup=Y through the client
            ' function popSecondaryLarge; its path is rooted at /velveRia, not relative to the
            ' application.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <a href=""javascript:popSecondaryLarge('/velveRia/myRecords/Teacher/Search.aspx?lookup=Y')"">Search</a>" &
                vbCrLf & "            </td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim loadButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "    </table>" &
                vbCrLf & "    "))
            ' The staff-info panel comes last, so when shown it renders below the lookup row.
            Dim staffInfoPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlStaffInfo()
            parser.AddParsedSubObject(staffInfoPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_remstaff_aspx)
            ' Assigned during tree building, which runs before PreInit, the last point where a
            ' master page may be set.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Both names must match ContentPlaceHolder IDs in iRecord.master, or applying the
            ' master fails.
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' Only whitespace is added at the top level, which is all a page with a master page
            ' may hold outside its Content regions.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before __BuildControlTree, because building pnlStaffInfo reads markup
            ' through this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' From here on, reads of form, query string and cookie values are checked and throw on
            ' markup-like input.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value per page type, used when posted view state is checked; a new value
            ' makes view state from older renders fail that check.
            Return -1527732616
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

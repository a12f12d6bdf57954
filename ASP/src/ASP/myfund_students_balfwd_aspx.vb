' Builds the control tree for the manual balance brought-forward page. It has a student ID lookup
' row, then a form with the student's name, an editable balance, a class list and Save and Back
' buttons, placed into the master page's headContent and mainContent placeholders.
' FrameworkInitialize calls __BuildControlTree, which registers two template builders; each
' builder calls the __BuildControl functions in page order and interleaves their controls with
' literal HTML. Every builder stores its control in the inherited field of the same name, which is
' how btnFind_Click and btnSave_Click reach the controls. The IDValidator group guards the lookup
' and the Validator group guards the save.
Option Strict On
Option Explicit On

Namespace ASP
''' <summary>
''' Inherits myFund_Students_BalFwd, which supplies the control fields and the two click handlers
''' attached below. IRequiresSessionState makes ASP.NET load session state with write access for
''' every request to this page.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfund_students_balfwd_aspx
    Inherits myFund_Students_BalFwd
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared across all instances in the application domain; the first constructor sets it so that
    ''' later instances reuse the dependency list instead of rebuilding it.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Stays Nothing; FrameworkInitialize passes it to SetStringResourcePointer for each instance.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped form of the four file paths listed in the constructor. FrameworkInitialize attaches
    ''' it to each instance, so an edit to any of those files invalidates the compiled page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Per-instance state, so it is set on every construction, independent of the one-time
        ' block below.
        MyBase.AppRelativeVirtualPath = "~/myFund/Students/BalFwd.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' New String(3) gives the upper bound, so there are four slots, 0 to 3: the page
            ' markup, the master page and the two code files.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/myFund/Students/BalFwd.aspx"
            dependencies(1) = "~/myFund/iFund.master"
            dependencies(2) = "~/myFund/iFund.master.cs"
            dependencies(3) = "~/myFund/Students/BalFwd.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds and is assigned on every construction; ASP.NET applies it
        ' only when the application is not compiled in debug mode.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Stores the hidden field in hdnID before setting its ID. A HiddenField's Value round-trips
    ''' through the browser, so the page's code can keep a value between the Details postback and
    ''' the Save postback without showing it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        Me.hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the headContent placeholder. The script path is relative to the page's folder, so from
    ''' ~/myFund/Students/BalFwd.aspx the browser climbs two levels and loads ~/Scripts/Scripts.js;
    ''' moving the page to a different folder depth breaks that path.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "    "))
        Dim hiddenField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ' EnableViewState is off, so text written to the label appears only in the response where
        ' it was set and is blank again after the next postback.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Error box that wraps lblError in a definition list. The opening and closing literals must
    ''' stay on either side of the label, or the markup around the message no longer nests.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
        Dim ctrl As New System.Web.UI.WebControls.Panel()
        Me.pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ' Starts hidden; while Visible is False neither the list markup nor lblError renders, so
        ' showing an error needs both label text and Visible set to True.
        ctrl.Visible = False
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Manual Student's Balance B/FWD"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ' Goes with RangeValidator1 below, whose range reaches down to -100000000 so that credit
        ' balances can be entered.
        ctrl.Text = "Negative(-) value is a credit balance."
        Return ctrl
    End Function

    ''' <summary>
    ''' Lookup input; RequiredFieldValidator2 finds it by the ID string "txtStudentID", so renaming
    ''' the ID means changing that validator too.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Checks txtStudentID only when a control in the IDValidator group posts, which here is
    ''' btnFind alone. The value is trimmed before comparing, so a box holding only spaces also
    ''' fails.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "IDValidator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        ' The child literal becomes the validator's Text, so only an asterisk appears beside the
        ' box; ErrorMessage 'Required' is what a validation summary would list.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        Me.btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Details"
        ' Sharing the IDValidator group means a click runs only RequiredFieldValidator2, so an
        ' empty balance or an unselected class does not block a lookup.
        ctrl.ValidationGroup = "IDValidator"
        ctrl.CssClass = "button"
        ' The handler is attached here, so without this line the button would post back with no
        ' click code running.
        AddHandler ctrl.Click, AddressOf Me.btnFind_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.txtName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ' ReadOnly blocks editing in the browser and makes ASP.NET ignore any posted value for the
        ' box, so its text carries across postbacks only through view state.
        ctrl.ReadOnly = True
        ctrl.Width = New System.Web.UI.WebControls.Unit(238.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBal() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblBal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBal"
        ctrl.Text = "Balance B/Fwd"
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable balance, checked by both RangeValidator1 and RequiredFieldValidator3 in the
    ''' Validator group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBalance() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        Me.txtBalance = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBalance"
        Return ctrl
    End Function

    ''' <summary>
    ''' Compares txtBalance as a Double against -100000000 and 100000000 inclusive: '-250.50' and
    ''' '100000000' pass, while '100000001' and 'abc' fail. Range checks skip an empty box, which is
    ''' why RequiredFieldValidator3 also watches the same box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRangeValidator1() As System.Web.UI.WebControls.RangeValidator
        Dim ctrl As New System.Web.UI.WebControls.RangeValidator()
        Me.RangeValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RangeValidator1"
        ctrl.ErrorMessage = "RangeValidator"
        ctrl.ControlToValidate = "txtBalance"
        ctrl.MaximumValue = "100000000"
        ctrl.MinimumValue = "-100000000"
        ctrl.Type = System.Web.UI.WebControls.ValidationDataType.Double
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Rejects an empty or whitespace-only balance on Save; without it a blank balance would pass
    ''' RangeValidator1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "txtBalance"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel2() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.Label2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.Text = "Class:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder item whose Value is an empty string, equal to RequiredFieldValidator1's default
    ''' InitialValue, so leaving '-' selected fails the Save check.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    ''' <summary>
    ''' Adds the placeholder first, so it sits at index 0 and is selected by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim item As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopClass() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        Me.dopClass = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopClass"
        ' Keeps the '-' placeholder when the list is data-bound; without AppendDataBoundItems,
        ' binding would replace the Items collection and drop it. Bound rows show ClassName and
        ' post ClassID.
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "ClassName"
        ctrl.DataValueField = "ClassID"
        ctrl.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Fails on Save while the selected value equals the empty InitialValue, that is while '-' is
    ''' chosen; any bound class with a non-empty ClassID passes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dopClass"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        Me.btnSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ' Writes class="button" as a raw attribute through IAttributeAccessor, which renders the
        ' same class that btnFind gets from CssClass.
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "button")
        ' On click the Validator group runs RangeValidator1, RequiredFieldValidator3 and
        ' RequiredFieldValidator1 but not RequiredFieldValidator2, so Save does not re-check the
        ' student ID box.
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf Me.btnSave_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Holds the student details and the Save form. Unlike pnlError it has no Visible setting here,
    ''' so it renders by default; its children are added in row order: name, balance, class, then
    ''' the buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
        Dim ctrl As New System.Web.UI.WebControls.Panel()
        Me.pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <tr>" & vbCrLf & "                    <td> Student Name</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim nameTextBox As System.Web.UI.WebControls.TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameTextBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim balanceLabel As System.Web.UI.WebControls.Label = __BuildControllblBal()
        parser.AddParsedSubObject(balanceLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim balanceTextBox As System.Web.UI.WebControls.TextBox = __BuildControltxtBalance()
        parser.AddParsedSubObject(balanceTextBox)
        Dim balanceRangeValidator As System.Web.UI.WebControls.RangeValidator = __BuildControlRangeValidator1()
        parser.AddParsedSubObject(balanceRangeValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim balanceRequiredValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(balanceRequiredValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>   " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim classLabel As System.Web.UI.WebControls.Label = __BuildControlLabel2()
        parser.AddParsedSubObject(classLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim classList As System.Web.UI.WebControls.DropDownList = __BuildControldopClass()
        parser.AddParsedSubObject(classList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim classRequiredValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(classRequiredValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                        "))
        Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Back is a plain HTML input handled in the browser, so it goes to Default.aspx in the
        ' same folder without a postback and without running any validator.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills mainContent: first the error box, then a table whose header holds lbTable and
    ''' lblinform and whose body holds the lookup row followed by pnlDisplay.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Student ID</td>" & vbCrLf & "                    <td>" & vbCrLf & "                    "))
        Dim studentIDTextBox As System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIDTextBox)
        Dim studentIDRequiredValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(studentIDRequiredValidator)
        ' The Search link calls the client-side function popSecondaryLarge with an absolute path
        ' that includes the application's virtual directory and lookup=Y in the query string.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <a href=""javascript:popSecondaryLarge('/velveRia/myFund/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf & "                    "))
        Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>      " & vbCrLf & "                "))
        Dim displayPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </tbody>            " & vbCrLf & "    </table>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the master page and registers the two content templates. The names headContent and
    ''' mainContent must match ContentPlaceHolder IDs in iFund.master, or applying the master page
    ''' fails with an error.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myfund_students_balfwd_aspx)
        __ctrl.MasterPageFile = "~/myFund/iFund.master"
        __ctrl.Title = "Untitled Page"
        ' InitializeCulture runs here so the page's culture is set before any template builds its
        ' controls.
        Me.InitializeCulture()
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only whitespace is added directly under the page; with a master page set, visible
        ' content belongs in the templates registered above.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Base setup runs first, then the string resource pointer and the control tree, so every
    ''' control field is assigned before later lifecycle stages read it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Attaches the shared dependency list that the first constructor filled.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Enables request validation for form, query string and cookie values, which ASP.NET
        ' checks when each collection is first read, so a posted value that looks like markup
        ' raises an error.
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Fixed value for this page type that the page framework uses when checking view state;
    ''' changing it makes postbacks from pages already open in a browser fail that check.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -732423834
    End Function

    ''' <summary>
    ''' Forwards to Page.ProcessRequest, which runs the whole page lifecycle for the request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

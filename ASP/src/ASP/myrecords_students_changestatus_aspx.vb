' Builds the server control tree for a page that looks up a student by ID and then shows a hidden
' panel for viewing the student's current status and choosing a new one with effective and expiry
' dates and notes. FrameworkInitialize sets the master page and registers a "mainContent" template
' whose builder, __BuildControlContent1, calls one builder per control in render order. Each
' builder stores its control in the inherited field of the same name before configuring it, so the
' base class handlers (btnFind_Click, btnSubmit_Click) work on these exact instances. Shared
' fields hold the file dependency list, built once by the first constructor call and attached to
' every instance.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myrecords_students_changestatus_aspx
    Inherits Global.myRecords_Students_ChangeStatus
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across every instance of the page, so only the first constructed instance fills
    ''' __stringResource and __fileDependencies; later constructors skip that block.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Set to Nothing on first construction and handed to SetStringResourcePointer in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the page, master and code files, built once in the constructor and attached
    ''' to each instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Set on every instance before the one-time block, because each page object needs its own
        ' virtual path.
        MyBase.AppRelativeVirtualPath = "~/myRecords/Students/ChangeStatus.aspx"
        If Not myrecords_students_changestatus_aspx.__initialized Then
            myrecords_students_changestatus_aspx.__stringResource = Nothing
            ' In VB the bound 3 is the last index, so this array has four slots, one for each path
            ' assigned below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myRecords/Students/ChangeStatus.aspx"
            dependencies(1) = "~/myRecords/iRecord.master"
            dependencies(2) = "~/myRecords/iRecord.master.cs"
            dependencies(3) = "~/myRecords/Students/ChangeStatus.aspx.cs"
            myrecords_students_changestatus_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            myrecords_students_changestatus_aspx.__initialized = True
        End If
        ' Runs for every instance, not only the first; ASP.NET measures ScriptTimeout in seconds.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        ' The field is assigned before any property is set, so the base class sees the same object
        ' that is later added to the tree.
        Me.hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblError() As Label
        Dim ctrl As Label = New Label()
        Me.lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ' With view state off, text written to lblError in one request is not carried into the
        ' next postback; it must be set again each time it should show.
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As Panel
        Dim ctrl As Panel = New Panel()
        Me.pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ' Hidden at first; lblError inside it renders only once the panel's Visible is turned on.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' Each AddParsedSubObject call appends a child, so the call order here is the render
        ' order: opening list markup, then the label, then the closing markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim errorLabel As Label = Me.__BuildControllblError()
        parser.AddParsedSubObject(errorLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As Label = New Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Change Student Current Status"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As Label = New Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' Refers to the text box by the ID set in __BuildControltxtStudentID; the two strings must
        ' match, or validation fails at run time.
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ' All three validators and both buttons share the "Validator" group. Validators inside a
        ' hidden pnlDisplay do not run, so while that panel is hidden, Find is checked only
        ' against the student ID.
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFind() As Button
        Dim ctrl As Button = New Button()
        Me.btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Find"
        ctrl.ValidationGroup = "Validator"
        ctrl.CssClass = "button"
        ' Binds the button to the handler inherited from the base class; clicking Find posts back
        ' and runs validation for the group first.
        AddHandler ctrl.Click, AddressOf Me.btnFind_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As Label = New Label()
        Me.Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ctrl.ReadOnly = True
        ctrl.Width = New Unit(238.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBal() As Label
        Dim ctrl As Label = New Label()
        Me.lblBal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBal"
        ctrl.Text = "Current Status"
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder item with an empty Value. It is added before data binding, and
    ''' AppendDataBoundItems keeps it at the top when the status rows are bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = Me.__BuildControl__control3()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopCurrentStatus() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopCurrentStatus = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopCurrentStatus"
        ' The bound data source must expose StatusName and StatusID columns; binding fails if
        ' either name is missing.
        ctrl.DataTextField = "StatusName"
        ctrl.DataValueField = "StatusID"
        ' Without this, binding would clear the Items collection, including the "-Choose-"
        ' placeholder added just below.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ' Shown for reference only, so the user cannot change it. Browsers do not submit disabled
        ' select elements, so after a postback its selection comes from view state.
        ctrl.Enabled = False
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblAInfo() As Label
        Dim ctrl As Label = New Label()
        Me.lblAInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAInfo"
        ctrl.Text = "New Status Details"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblDorm() As Label
        Dim ctrl As Label = New Label()
        Me.lblDorm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDorm"
        ctrl.Text = "New Status"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
        Dim item As ListItem = Me.__BuildControl__control5()
        __ctrl.Add(item)
    End Sub

    ''' <summary>
    ''' Builds the list for the new status. It mirrors dopCurrentStatus but stays enabled and is the
    ''' list RequiredFieldValidator1 checks.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopStatus() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopStatus = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopStatus"
        ctrl.DataTextField = "StatusName"
        ctrl.DataValueField = "StatusID"
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        ' Adds the "-Choose-" item, whose empty Value matches the validator's default
        ' InitialValue, so leaving it selected counts as missing.
        Me.__BuildControl__control4(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ' Targets the new-status list by ID. The validator sits in the same panel, so the ID
        ' resolves within the same naming container.
        ctrl.ControlToValidate = "dopStatus"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbdpEffectiveDate() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As Global.BasicFrame.WebControls.BasicDatePicker = New Global.BasicFrame.WebControls.BasicDatePicker()
        Me.bdpEffectiveDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "bdpEffectiveDate"
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ' Ties the required check to the effective date picker; the expiry picker has no
        ' validator, so it may be left empty.
        ctrl.ControlToValidate = "bdpEffectiveDate"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbdpExpiry() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As Global.BasicFrame.WebControls.BasicDatePicker = New Global.BasicFrame.WebControls.BasicDatePicker()
        Me.bdpExpiry = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "bdpExpiry"
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNotes() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtNotes = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNotes"
        ctrl.Rows = 5
        ' MultiLine renders a textarea, and Rows sets its visible height to five lines.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(232.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSubmit() As Button
        Dim ctrl As Button = New Button()
        Me.btnSubmit = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSubmit"
        ctrl.Text = "Submit"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "Validator"
        AddHandler ctrl.Click, AddressOf Me.btnSubmit_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the second table inside a panel that starts hidden. The child builders are called
    ''' between literal markup fragments, and their order fixes where each field appears in the
    ''' rows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As Panel
        Dim ctrl As Panel = New Panel()
        Me.pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">    " & vbCrLf & "<thead>" & vbCrLf & "    <tr>" & vbCrLf & "        <th colspan=""2"">" & vbCrLf & "            "))
        Dim headerLabel As Label = Me.__BuildControlLabel1()
        parser.AddParsedSubObject(headerLabel)
        ' The name box that follows is read-only, so its text can be filled by code but not edited
        ' by the user.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </th>" & vbCrLf & "    </tr>" & vbCrLf & "</thead>" & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim nameBox As TextBox = Me.__BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim currentStatusLabel As Label = Me.__BuildControllblBal()
        parser.AddParsedSubObject(currentStatusLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                     "))
        Dim currentStatusList As DropDownList = Me.__BuildControldopCurrentStatus()
        parser.AddParsedSubObject(currentStatusList)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
        Dim infoLabel As Label = Me.__BuildControllblAInfo()
        parser.AddParsedSubObject(infoLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead> " & vbCrLf & "        <tr>" & vbCrLf & "                 <td>"))
        Dim newStatusLabel As Label = Me.__BuildControllblDorm()
        parser.AddParsedSubObject(newStatusLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim statusList As DropDownList = Me.__BuildControldopStatus()
        parser.AddParsedSubObject(statusList)
        Dim statusValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(statusValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Effective Date</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim effectiveDatePicker As Global.BasicFrame.WebControls.BasicDatePicker = Me.__BuildControlbdpEffectiveDate()
        parser.AddParsedSubObject(effectiveDatePicker)
        Dim effectiveDateValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(effectiveDateValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "                 </tr>" & vbCrLf & "        <tr>" & vbCrLf & "                 <td>Expires on</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim expiryPicker As Global.BasicFrame.WebControls.BasicDatePicker = Me.__BuildControlbdpExpiry()
        parser.AddParsedSubObject(expiryPicker)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Notes</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim notesBox As TextBox = Me.__BuildControltxtNotes()
        parser.AddParsedSubObject(notesBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
        Dim submitButton As Button = Me.__BuildControlbtnSubmit()
        parser.AddParsedSubObject(submitButton)
        ' Back and New are plain HTML buttons that change location in script without posting back;
        ' New reloads this page fresh, dropping its view state.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "<input type=""button"" value=""New"" onclick=""self.location='ChangeStatus.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "            " & vbCrLf & "        </table>  " & vbCrLf & "         "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the "mainContent" placeholder. It runs when the master page instantiates the template,
    ''' not during FrameworkInitialize, so the fields it sets are empty until then.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The relative path climbs two folders from the page's own folder to reach the Scripts
        ' directory.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        ' The hidden field is created first in the content; its value round-trips between requests
        ' through the form post.
        Dim idField As HiddenField = Me.__BuildControlhdnID()
        parser.AddParsedSubObject(idField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim errorPanel As Panel = Me.__BuildControlpnlError()
        parser.AddParsedSubObject(errorPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim tableLabel As Label = Me.__BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim informLabel As Label = Me.__BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim studentIdBox As TextBox = Me.__BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        Dim studentIdValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(studentIdValidator)
        ' Client-side link that opens a search window in script with lookup=Y; it does not post
        ' back.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
        Dim findButton As Button = Me.__BuildControlbtnFind()
        parser.AddParsedSubObject(findButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr> </table>" & vbCrLf & " "))
        ' pnlDisplay comes after the lookup table closes, so the details appear below the student
        ' ID row when the panel is shown.
        Dim displayPanel As Panel = Me.__BuildControlpnlDisplay()
        parser.AddParsedSubObject(displayPanel)
        parser.AddParsedSubObject(New LiteralControl("    " & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_changestatus_aspx)
        ' A page's master must be set before PreInit completes; setting it while the tree is built
        ' meets that requirement.
        __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The name "mainContent" must match a ContentPlaceHolder ID in the master page, or ASP.NET
        ' throws when the master is applied.
        Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        ' Whitespace literal outside any content template; with a master page, the page's own
        ' top-level children are replaced by the master's tree.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base setup must run first, then the string resources and control tree, then the
        ' dependencies; the tree builders need the initialized page.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(myrecords_students_changestatus_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(myrecords_students_changestatus_aspx.__fileDependencies)
        ' Turns on request validation, so later reads of form, query string or cookie values are
        ' checked for markup-like input.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -453163115
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

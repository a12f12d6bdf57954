' Builds the bursary reports page at ~/myFinance/Reports/Default.aspx on top of
' myFinance_Reports_Default, whose control fields and click handlers it fills and wires.
' FrameworkInitialize calls __BuildControlTree, which selects Finance.master and registers
' __BuildControlContent1 for the head area and __BuildControlContent2 for the main area. When the
' main template runs, it calls one __BuildControl function per control in rendering order and
' places each result between HTML literals or resource-based markup blocks. Validation groups tie
' each report button to the filter fields it needs, and the constructor prepares a dependency list
' that all instances share.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' IRequiresSessionState gives the inherited handlers read-write Session access; IHttpHandler is
''' already implemented by Page, and ProcessRequest at the end of the class is its entry point.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_reports_default_aspx
    Inherits Global.myFinance_Reports_Default
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances in the application domain; it stays False until the first
    ''' constructor has wrapped the dependency list, and after that the setup block is skipped.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Passed to SetStringResourcePointer in FrameworkInitialize; the
    ''' CreateResourceBasedLiteralControl calls in __BuildControlContent2 take their markup blocks
    ''' through that pointer, and the constructor sets it to Nothing.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped form of the four dependency paths; the first constructor builds it, and
    ''' FrameworkInitialize hands it to AddWrappedFileDependencies on every request, so each
    ''' response is tied to those files.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Set on every instance, before the flag check, because relative paths used by the page
        ' and its controls resolve against this virtual path.
        Me.AppRelativeVirtualPath = "~/myFinance/Reports/Default.aspx"
        If (myfinance_reports_default_aspx.__initialized = False) Then
            myfinance_reports_default_aspx.__stringResource = Nothing
            Dim dependencies() As String
            ' ReDim dependencies(3) makes four slots, indexes 0 to 3, matching the four paths
            ' below: the page, the master page and their code files.
            ReDim dependencies(3)
            dependencies(0) = "~/myFinance/Reports/Default.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Reports/Default.aspx.cs"
            ' GetWrappedFileDependencies packages the paths once, and later instances reuse the
            ' stored object instead of repeating the work.
            myfinance_reports_default_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            myfinance_reports_default_aspx.__initialized = True
        End If
        ' ScriptTimeout counts seconds, so 30000000 allows about 347 days per request; it is
        ' applied to each instance whatever the flag holds.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The script path is relative to the page URL: from /myFinance/Reports/Default.aspx the
        ' browser climbs two folders and requests /Scripts/Scripts.js under the application
        ' folder. A page moved to another folder depth would request a different file.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As Label = New Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "General Options (Select where applicable)"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        ' The '-' item carries an empty value, so leaving Gender at '-' posts an empty string as
        ' the selected value; no validator checks this list.
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Male"
        item.Value = "Male"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Female"
        item.Value = "Female"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        ' Items are added in this order, so '-' is index 0 and the default selection on first
        ' render; Male and Female post their own text as their value.
        Dim item1 As ListItem = Me.__BuildControl__control3()
        __ctrl.Add(item1)
        Dim item2 As ListItem = Me.__BuildControl__control4()
        __ctrl.Add(item2)
        Dim item3 As ListItem = Me.__BuildControl__control5()
        __ctrl.Add(item3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopGender() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopGender = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopGender"
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        ' An empty Value is what the RequiredFieldValidators treat as missing, because their
        ' InitialValue is left at its empty default. Choosing '-' in a validated list therefore
        ' fails its check, for example the academic year under reqAcYear.
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control7()
        __ctrl.Add(item1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopAccYear() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopAccYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopAccYear"
        ' AppendDataBoundItems keeps the '-' item when the base class binds academic years.
        ' Without it, DataBind would clear Items, and the first bound year would become the
        ' default selection.
        ctrl.AppendDataBoundItems = True
        ' Each bound row must expose AcademicYear for the shown text and YearID for the posted
        ' value; a data source lacking either field makes DataBind throw.
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ' AutoPostBack submits the form as soon as the year changes, and the page then raises
        ' dopAccYear_SelectedIndexChanged; a DropDownList does not cause validation by default, so
        ' this postback runs no validation group.
        ctrl.AutoPostBack = True
        Me.__BuildControl__control6(ctrl.Items)
        ' The handler is attached while the tree is being built, before postback data loads, so a
        ' changed selection raises the event on that same request.
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopAccYear_SelectedIndexChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreqAcYear() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.reqAcYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqAcYear"
        ' ControlToValidate must equal the ID set on the year list, and the two must share a
        ' naming container, or the validator throws during page processing.
        ctrl.ControlToValidate = "dopAccYear"
        ctrl.ErrorMessage = "Student ID Require"
        ' SetFocusOnError moves focus to the year list when this check fails in the browser, so
        ' the user lands on the missing field.
        ctrl.SetFocusOnError = True
        ' Group stdID gathers reqAcYear, reqTerm and rStdID, so the student report buttons in that
        ' group need a year, a term and a student ID before they post.
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        ' The '*' child literal is what the validator shows beside the list when it fails, while
        ' ErrorMessage is the text offered to any ValidationSummary.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control9()
        __ctrl.Add(item1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopTerm() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ' Unlike the year, class and payment-type lists, this list leaves AppendDataBoundItems
        ' False, so binding terms clears the '-' item and the first term becomes the default.
        ' reqTerm then fails only while the list is unbound or a selected term has an empty
        ' TermID.
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        Me.__BuildControl__control8(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreqTerm() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.reqTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqTerm"
        ' Same group as reqAcYear, so a missing term blocks the same student buttons.
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "Student ID Require"
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Day"
        item.Value = "Day"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Boarding"
        item.Value = "Boarding"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        ' Items go in as '-', 'Day' and 'Boarding'; the last two post their own text, so the
        ' selected value equals what the user sees.
        Dim item1 As ListItem = Me.__BuildControl__control11()
        __ctrl.Add(item1)
        Dim item2 As ListItem = Me.__BuildControl__control12()
        __ctrl.Add(item2)
        Dim item3 As ListItem = Me.__BuildControl__control13()
        __ctrl.Add(item3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopDayBoarding() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ' Day/Boarding has fixed items, no data fields, no validator and no AutoPostBack, so its
        ' value only reaches the server with another control's postback.
        Me.dopDayBoarding = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopDayBoarding"
        Me.__BuildControl__control10(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPanel1() As Panel
        Dim ctrl As Panel = New Panel()
        ' Panel1 receives no child controls here, so the markup that follows in
        ' __BuildControlContent2 renders after the panel's element, not inside it; only the
        ' 700-pixel width is set.
        Me.Panel1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Panel1"
        ctrl.Width = New Unit(700.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        ' AutoPostBack posts when the student ID text has changed and the box loses focus, and the
        ' page then runs txtStudentID_TextChanged; a TextBox causes no validation by default.
        ctrl.AutoPostBack = True
        AddHandler ctrl.TextChanged, AddressOf Me.txtStudentID_TextChanged
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrStdID() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.rStdID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rStdID"
        ' rStdID requires txtStudentID to be non-blank; RequiredFieldValidator trims the value, so
        ' an ID made only of spaces fails.
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Student ID Require"
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltbnStdFinStatement() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.ltbnStdFinStatement = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ltbnStdFinStatement"
        ctrl.Text = "Financial Details"
        ' Because of group stdID, clicking Financial Details first runs reqAcYear, reqTerm and
        ' rStdID. For example, with a student ID filled in but the year left at '-', the year
        ' check fails, shows its '*' and nothing is posted.
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf Me.ltbnStdFinStatement_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnstdBill() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnstdBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnstdBill"
        ctrl.Text = "Student Bill"
        ' Student Bill, Term Payments and Permit join group stdID too, so all four student buttons
        ' share the same three required fields.
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf Me.lbtnstdBill_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnstdPmnts() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnstdPmnts = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnstdPmnts"
        ctrl.Text = "Term Payments"
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf Me.lbtnstdPmnts_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnStdPermit() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnStdPermit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnStdPermit"
        ctrl.ValidationGroup = "stdID"
        ' confirm returns false on Cancel, which stops the click before any postback or
        ' validation; on OK the stdID group is checked as for the other student buttons.
        ctrl.OnClientClick = "return confirm('Sure you want to generate permit for student? This will replace any previous permit')"
        Dim parser As IParserAccessor = ctrl
        ' The caption comes from this child literal rather than from Text, and the literal's line
        ' break and indentation are written inside the link.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Permit"))
        AddHandler ctrl.Click, AddressOf Me.lbtnStdPermit_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control15()
        __ctrl.Add(item1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopClass() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopClass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopClass"
        ' Bound rows need ClassName for the text and ClassID for the posted value, the same
        ' field-name rule as the year list.
        ctrl.DataTextField = "ClassName"
        ctrl.DataValueField = "ClassID"
        ' AppendDataBoundItems keeps '-Choose-' with its empty value ahead of the bound classes,
        ' so RequiredFieldValidator3 and RequiredFieldValidator1 fail until a real class is
        ' picked.
        ctrl.AppendDataBoundItems = True
        Me.__BuildControl__control14(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "dopClass"
        ctrl.ErrorMessage = "Class Required"
        ctrl.SetFocusOnError = True
        ' dopClass carries two validators in different groups: this one fires for classGroup,
        ' which Print Bills uses, and RequiredFieldValidator1 fires only for stdID_2. A validator
        ' runs only when the clicked control names its group.
        ctrl.ValidationGroup = "classGroup"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "dopClass"
        ctrl.ErrorMessage = "Class Required"
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "stdID_2"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnClassLstrpt() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnClassLstrpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnClassLstrpt"
        ' No ValidationGroup is set, so this button validates the empty group. Every validator on
        ' this page has a named group, so the click posts with no field checks, even when Class
        ' shows '-Choose-'.
        ctrl.Text = "Class Debtors"
        AddHandler ctrl.Click, AddressOf Me.lbtnClassLstrpt_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnClassTermnalRpt() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnClassTermnalRpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnClassTermnalRpt"
        ' Class Full Payment also sets no group, so the class selection is not enforced for it
        ' either.
        ctrl.Text = "Class Full Payment"
        AddHandler ctrl.Click, AddressOf Me.lbtnClassTermnalRpt_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton5() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.LinkButton5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton5"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Current Balance List"))
        ' The caption comes from a child literal; like Class Debtors, this button sets no group,
        ' so no validator runs on click.
        AddHandler ctrl.Click, AddressOf Me.LinkButton5_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnAllTerminalRpt() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnAllTerminalRpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnAllTerminalRpt"
        ' Group classGroup makes a class selection mandatory. On click the browser shows the
        ' confirm first; if the user confirms while '-Choose-' is selected,
        ' RequiredFieldValidator3 then blocks the postback.
        ctrl.ValidationGroup = "classGroup"
        ctrl.OnClientClick = "return confirm('This will send directly to printer.Sure you want to Print all Bills for selected class?')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Print Bills"))
        AddHandler ctrl.Click, AddressOf Me.lbtnAllTerminalRpt_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton6() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.LinkButton6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton6"
        Dim parser As IParserAccessor = ctrl
        ' The browser collapses the embedded line break and spaces, so the caption reads as 'Old
        ' Debtors'.
        parser.AddParsedSubObject(New LiteralControl("Old " & vbCrLf & "                                Debtors"))
        AddHandler ctrl.Click, AddressOf Me.LinkButton6_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnStats() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnStats = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnStats"
        ctrl.Text = "Statistics"
        AddHandler ctrl.Click, AddressOf Me.lbtnStats_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnSchAdmisionList() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnSchAdmisionList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnSchAdmisionList"
        ctrl.Text = "Debtors"
        ' The school-wide Debtors, Full Paymant and Current Balances buttons set no group, so they
        ' post whatever the filter fields hold.
        AddHandler ctrl.Click, AddressOf Me.lbtnSchAdmisionList_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnSchClassList() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnSchClassList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnSchClassList"
        ctrl.Text = "Full Paymant"
        AddHandler ctrl.Click, AddressOf Me.lbtnSchClassList_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton7() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.LinkButton7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton7"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Current Balances"))
        ' Clicks on this button run LinkButton3_Click, not a handler named after LinkButton7, so
        ' trace that name in the base class.
        AddHandler ctrl.Click, AddressOf Me.LinkButton3_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnTodayFeesDetails() As LinkButton
        ' The Fees Details, Payment Summary and Other Payments buttons in this row set no group,
        ' unlike the similarly named Periodic buttons further down, so they post without date
        ' checks.
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnTodayFeesDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnTodayFeesDetails"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Fees Details"))
        AddHandler ctrl.Click, AddressOf Me.lbtnTodayFeesDetails_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtntodayPmtSum() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtntodayPmtSum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtntodayPmtSum"
        ctrl.Text = "Payment Summary"
        AddHandler ctrl.Click, AddressOf Me.lbtntodayPmtSum_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnTodayPmtDetails() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnTodayPmtDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnTodayPmtDetails"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Other Payments"))
        AddHandler ctrl.Click, AddressOf Me.lbtnTodayPmtDetails_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnAllPermit() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnAllPermit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnAllPermit"
        ' Unlike the student Permit button, this one sets no group, so after the confirm it posts
        ' without any field check.
        ctrl.OnClientClick = "return confirm('Sure you want to generate permit for School? This will replace any previous permit')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Permit"))
        AddHandler ctrl.Click, AddressOf Me.lbtnAllPermit_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnPermitedStd() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnPermitedStd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPermitedStd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Permitted Students"))
        AddHandler ctrl.Click, AddressOf Me.lbtnPermitedStd_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnNotPermitedstd() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnNotPermitedstd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnNotPermitedstd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Not Permitted Students"))
        AddHandler ctrl.Click, AddressOf Me.lbtnNotPermitedstd_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnItemizedFees() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        ' Itemized Fees sets no group and posts without checks.
        Me.lbtnItemizedFees = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnItemizedFees"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Itemized Fees"))
        AddHandler ctrl.Click, AddressOf Me.lbtnItemizedFees_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldbpFrom() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As Global.BasicFrame.WebControls.BasicDatePicker = New Global.BasicFrame.WebControls.BasicDatePicker()
        Me.dbpFrom = ctrl
        DirectCast(ctrl, Control).TemplateControl = Me
        DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
        DirectCast(ctrl, Control).ID = "dbpFrom"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ' DisplayType takes an integer converted into DatePickerDisplayType; both pickers use the
        ' same value and DateFormat, so change them together to keep From and To alike.
        ctrl.DisplayType = CType(6, Global.BasicFrame.WebControls.DatePickerDisplayType)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreqDateFr() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.reqDateFr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqDateFr"
        ' reqDateFr targets the picker by ID, and the picker must expose a validation property
        ' that a RequiredFieldValidator can read, or page processing throws.
        ctrl.ControlToValidate = "dbpFrom"
        ctrl.ErrorMessage = "Required"
        ' Group Periodic gathers reqDateFr and reqDateRo, so every periodic report needs both
        ' dates; unlike the other validators, these two leave SetFocusOnError off.
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldbpTo() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As Global.BasicFrame.WebControls.BasicDatePicker = New Global.BasicFrame.WebControls.BasicDatePicker()
        Me.dbpTo = ctrl
        DirectCast(ctrl, Control).TemplateControl = Me
        DirectCast(ctrl, Control).ApplyStyleSheetSkin(Me)
        DirectCast(ctrl, Control).ID = "dbpTo"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = CType(6, Global.BasicFrame.WebControls.DatePickerDisplayType)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlreqDateRo() As RequiredFieldValidator
        Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
        Me.reqDateRo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqDateRo"
        ctrl.ControlToValidate = "dbpTo"
        ' Both pickers are only checked for presence; validation does not compare From with To.
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = Me.__BuildControl__control17()
        __ctrl.Add(item1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopPaymentType() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.dopPaymentType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopPaymentType"
        ctrl.DataTextField = "Type"
        ctrl.DataValueField = "TypeID"
        ' The '-' item stays ahead of the bound payment types with an empty value, and no
        ' validator checks this list, so Payment Type is optional for the Periodic buttons; bound
        ' rows need Type and TypeID.
        ctrl.AppendDataBoundItems = True
        Me.__BuildControl__control16(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnFessDetails() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnFessDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnFessDetails"
        ' Periodic group: Fees Details posts only when From and To both hold a date, and the
        ' payment type is not required.
        ctrl.ValidationGroup = "Periodic"
        ctrl.Text = "Fees Details"
        AddHandler ctrl.Click, AddressOf Me.lbtnFessDetails_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnItemizedperiodic() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnItemizedperiodic = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnItemizedperiodic"
        ctrl.ValidationGroup = "Periodic"
        ctrl.Text = "Itemized Fees Payments"
        AddHandler ctrl.Click, AddressOf Me.lbtnItemizedperiodic_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnPmtDetails() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnPmtDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPmtDetails"
        ctrl.ValidationGroup = "Periodic"
        ctrl.Text = "Other Payments"
        AddHandler ctrl.Click, AddressOf Me.lbtnPmtDetails_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnPmtSum() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnPmtSum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPmtSum"
        ctrl.ValidationGroup = "Periodic"
        ctrl.Text = "Payment Summary"
        AddHandler ctrl.Click, AddressOf Me.lbtnPmtSum_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnFeesExpense() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnFeesExpense = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnFeesExpense"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        ' The caption carries a trailing line break and spaces inside the link; browsers collapse
        ' them, so only the words are visible.
        parser.AddParsedSubObject(New LiteralControl("Fees Expense" & vbCrLf & "                                "))
        AddHandler ctrl.Click, AddressOf Me.lbtnFeesExpense_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnExpenses() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.lbtnExpenses = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnExpenses"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Expenses" & vbCrLf & "                                "))
        AddHandler ctrl.Click, AddressOf Me.lbtnExpenses_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th>Bursary: Reports</th>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
        Dim lblinformControl As Label = Me.__BuildControllblinform()
        parser.AddParsedSubObject(lblinformControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Gender:" & vbCrLf & "                    "))
        Dim dopGenderControl As DropDownList = Me.__BuildControldopGender()
        parser.AddParsedSubObject(dopGenderControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Academic year:" & vbCrLf & "                    "))
        Dim dopAccYearControl As DropDownList = Me.__BuildControldopAccYear()
        parser.AddParsedSubObject(dopAccYearControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim reqAcYearControl As RequiredFieldValidator = Me.__BuildControlreqAcYear()
        parser.AddParsedSubObject(reqAcYearControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Term:" & vbCrLf & "                    "))
        Dim dopTermControl As DropDownList = Me.__BuildControldopTerm()
        parser.AddParsedSubObject(dopTermControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim reqTermControl As RequiredFieldValidator = Me.__BuildControlreqTerm()
        parser.AddParsedSubObject(reqTermControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Day/Boarding:" & vbCrLf & "                    "))
        Dim dopDayBoardingControl As DropDownList = Me.__BuildControldopDayBoarding()
        parser.AddParsedSubObject(dopDayBoardingControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "    <br />" & vbCrLf & "    "))
        Dim panel1Control As Panel = Me.__BuildControlPanel1()
        parser.AddParsedSubObject(panel1Control)
        ' CreateResourceBasedLiteralControl takes an offset, a length and an ASCII-only flag into
        ' the string resource. The blocks used here follow one another: 27879 + 459 = 28338, the
        ' next offset, and so on up to 31777, so changing one block's length shifts every later
        ' offset.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27879, 459, True))
        Dim txtStudentIDControl As TextBox = Me.__BuildControltxtStudentID()
        parser.AddParsedSubObject(txtStudentIDControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim rStdIDControl As RequiredFieldValidator = Me.__BuildControlrStdID()
        parser.AddParsedSubObject(rStdIDControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28338, 399, True))
        Dim ltbnStdFinStatementControl As LinkButton = Me.__BuildControlltbnStdFinStatement()
        parser.AddParsedSubObject(ltbnStdFinStatementControl)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                                    <td>"))
        Dim lbtnstdBillControl As LinkButton = Me.__BuildControllbtnstdBill()
        parser.AddParsedSubObject(lbtnstdBillControl)
        parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        Dim lbtnstdPmntsControl As LinkButton = Me.__BuildControllbtnstdPmnts()
        parser.AddParsedSubObject(lbtnstdPmntsControl)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        Dim lbtnStdPermitControl As LinkButton = Me.__BuildControllbtnStdPermit()
        parser.AddParsedSubObject(lbtnStdPermitControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28737, 827, True))
        Dim dopClassControl As DropDownList = Me.__BuildControldopClass()
        parser.AddParsedSubObject(dopClassControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim requiredFieldValidator3Control As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(requiredFieldValidator3Control)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ' Both class validators follow the list, and each renders its own '*' element, so two
        ' markers sit beside it; only the one whose group fires becomes visible.
        Dim requiredFieldValidator1Control As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(requiredFieldValidator1Control)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29564, 263, True))
        Dim lbtnClassLstrptControl As LinkButton = Me.__BuildControllbtnClassLstrpt()
        parser.AddParsedSubObject(lbtnClassLstrptControl)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                                    <td>"))
        Dim lbtnClassTermnalRptControl As LinkButton = Me.__BuildControllbtnClassTermnalRpt()
        parser.AddParsedSubObject(lbtnClassTermnalRptControl)
        parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                                    <td>"))
        Dim linkButton5Control As LinkButton = Me.__BuildControlLinkButton5()
        parser.AddParsedSubObject(linkButton5Control)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr> " & vbCrLf & "                                    <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        Dim lbtnAllTerminalRptControl As LinkButton = Me.__BuildControllbtnAllTerminalRpt()
        parser.AddParsedSubObject(lbtnAllTerminalRptControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29827, 802, True))
        Dim linkButton6Control As LinkButton = Me.__BuildControlLinkButton6()
        parser.AddParsedSubObject(linkButton6Control)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30629, 438, True))
        Dim lbtnStatsControl As LinkButton = Me.__BuildControllbtnStats()
        parser.AddParsedSubObject(lbtnStatsControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31067, 710, True))
        Dim lbtnSchAdmisionListControl As LinkButton = Me.__BuildControllbtnSchAdmisionList()
        parser.AddParsedSubObject(lbtnSchAdmisionListControl)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                                            <td style=""width: 142px"">"))
        Dim lbtnSchClassListControl As LinkButton = Me.__BuildControllbtnSchClassList()
        parser.AddParsedSubObject(lbtnSchClassListControl)
        parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                                            <td>"))
        Dim linkButton7Control As LinkButton = Me.__BuildControlLinkButton7()
        parser.AddParsedSubObject(linkButton7Control)
        parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim lbtnTodayFeesDetailsControl As LinkButton = Me.__BuildControllbtnTodayFeesDetails()
        parser.AddParsedSubObject(lbtnTodayFeesDetailsControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim lbtntodayPmtSumControl As LinkButton = Me.__BuildControllbtntodayPmtSum()
        parser.AddParsedSubObject(lbtntodayPmtSumControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                                "))
        Dim lbtnTodayPmtDetailsControl As LinkButton = Me.__BuildControllbtnTodayPmtDetails()
        parser.AddParsedSubObject(lbtnTodayPmtDetailsControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim lbtnAllPermitControl As LinkButton = Me.__BuildControllbtnAllPermit()
        parser.AddParsedSubObject(lbtnAllPermitControl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim lbtnPermitedStdControl As LinkButton = Me.__BuildControllbtnPermitedStd()
        parser.AddParsedSubObject(lbtnPermitedStdControl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim lbtnNotPermitedstdControl As LinkButton = Me.__BuildControllbtnNotPermitedstd()
        parser.AddParsedSubObject(lbtnNotPermitedstdControl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim lbtnItemizedFeesControl As LinkButton = Me.__BuildControllbtnItemizedFees()
        parser.AddParsedSubObject(lbtnItemizedFeesControl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31777, 755, True))
        Dim dbpFromControl As Global.BasicFrame.WebControls.BasicDatePicker = Me.__BuildControldbpFrom()
        parser.AddParsedSubObject(dbpFromControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim reqDateFrControl As RequiredFieldValidator = Me.__BuildControlreqDateFr()
        parser.AddParsedSubObject(reqDateFrControl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 152px"">To:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim dbpToControl As Global.BasicFrame.WebControls.BasicDatePicker = Me.__BuildControldbpTo()
        parser.AddParsedSubObject(dbpToControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim reqDateRoControl As RequiredFieldValidator = Me.__BuildControlreqDateRo()
        parser.AddParsedSubObject(reqDateRoControl)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 152px"">Payment Type:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim dopPaymentTypeControl As DropDownList = Me.__BuildControldopPaymentType()
        parser.AddParsedSubObject(dopPaymentTypeControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>                        " & vbCrLf & "                            <td style=""width: 152px"">" & vbCrLf & "                                "))
        Dim lbtnFessDetailsControl As LinkButton = Me.__BuildControllbtnFessDetails()
        parser.AddParsedSubObject(lbtnFessDetailsControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim lbtnItemizedperiodicControl As LinkButton = Me.__BuildControllbtnItemizedperiodic()
        parser.AddParsedSubObject(lbtnItemizedperiodicControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 152px"">" & vbCrLf & "                                "))
        Dim lbtnPmtDetailsControl As LinkButton = Me.__BuildControllbtnPmtDetails()
        parser.AddParsedSubObject(lbtnPmtDetailsControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim lbtnPmtSumControl As LinkButton = Me.__BuildControllbtnPmtSum()
        parser.AddParsedSubObject(lbtnPmtSumControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>"))
        Dim lbtnFeesExpenseControl As LinkButton = Me.__BuildControllbtnFeesExpense()
        parser.AddParsedSubObject(lbtnFeesExpenseControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>"))
        Dim lbtnExpensesControl As LinkButton = Me.__BuildControllbtnExpenses()
        parser.AddParsedSubObject(lbtnExpensesControl)
        ' This literal ends the main content. Its closing tags pair with opening tags written
        ' earlier in the sequence, so edits to the markup must keep those pairs balanced across
        ' the pieces.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </tbody>" & vbCrLf & "                 </table>                     " & vbCrLf & "             </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myfinance_reports_default_aspx)
        __ctrl.MasterPageFile = "~/myFinance/Finance.master"
        ' Keeps the scroll position across the many postbacks from AutoPostBack controls and link
        ' buttons on this long page.
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        ' InitializeCulture runs here, before any control is created, so culture settings chosen
        ' by an override apply to values formatted while building.
        Me.InitializeCulture()
        ' The template names must match ContentPlaceHolder IDs in Finance.master; the builders are
        ' stored now and run later, when the master page instantiates its content.
        Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Outside its content areas, a page with a master may hold only whitespace at top level,
        ' so these literals carry nothing but line breaks.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Order matters: the base sets up the page, the resource pointer is set before any
        ' resource-based literal can be created, the tree and master choice are registered, and
        ' then dependencies are added and input validation is switched on.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(myfinance_reports_default_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(myfinance_reports_default_aspx.__fileDependencies)
        ' ValidateInput makes form, query string and cookie values be checked for markup-like
        ' content when they are first read, so a student ID containing such text raises an error
        ' instead of reaching the handlers.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' The fixed value identifies this page type; ASP.NET mixes it into view state validation,
        ' so posted view state must come from the same page class.
        Return 728086159
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request to the base Page, which runs the full page life cycle, including
        ' FrameworkInitialize.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

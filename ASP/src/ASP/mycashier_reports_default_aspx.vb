' Builds the cashier reports page at ~/myCashier/Reports/Default.aspx inside the iCash master
' page, on top of myCashier_Reports_Default, which supplies the control fields and event handlers.
' The constructor sets up shared state on first use only: the source files the page depends on.
' FrameworkInitialize then sets the master page and registers two content templates. Their builder
' methods create the label, lists, validators, date pickers and link buttons, and interleave them
' with literal HTML in render order. Each builder stores its new control in the inherited field of
' the same name and wires events to inherited handlers. Validation groups tie buttons to the
' inputs they require: student reports need a student ID, year and term; class-wide reports need a
' class; date-range reports need both dates.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Page handler for the reports screen. The base class holds the fields that the builders below
''' fill and the handlers they wire, and IHttpHandler lets the runtime hand requests straight to
''' ProcessRequest.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class mycashier_reports_default_aspx
    Inherits myCashier_Reports_Default
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance, so only the first page object builds the dependency list and later
    ''' instances reuse it.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Set in the constructor and passed to SetStringResourcePointer before the control tree is
    ''' built; the resource-based literal chunks in the main content read their markup through that
    ''' pointer.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the dependency paths in wrapped form, so each request can re-register them through
    ''' AddWrappedFileDependencies without rebuilding the array.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor and each builder below, so
    ''' breakpoints belong in the code-behind handlers.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the shared check, because it is per-object state the base
        ' page uses to resolve paths relative to this page.
        MyBase.AppRelativeVirtualPath = "~/myCashier/Reports/Default.aspx"
        ' Only the first construction fills the shared fields; later constructions skip straight
        ' to the timeout setting.
        If Not __initialized Then
            __stringResource = Nothing
            ' VB sizes arrays by upper bound, so dependencies(3) holds four slots, indexes 0 to 3,
            ' one for each path below.
            Dim dependencies(3) As String
            ' The page markup, the master page and both code files are listed, so a change to any
            ' one of them makes the runtime treat the page as out of date and recompile it.
            dependencies(0) = "~/myCashier/Reports/Default.aspx"
            dependencies(1) = "~/myCashier/iCash.master"
            dependencies(2) = "~/myCashier/iCash.master.vb"
            dependencies(3) = "~/myCashier/Reports/Default.aspx.vb"
            ' Wrapping happens once here; FrameworkInitialize reuses the wrapped result on each
            ' request.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30,000,000 allows about 347 days (30,000,000 /
        ' 86,400) before a request is cut off. This runs on every instance, outside the shared
        ' block, so each request gets the long limit.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Builds the headContent template as a single script tag. The src is relative, so the browser
    ''' resolves it against the page URL: from ~/myCashier/Reports/Default.aspx, ../../ climbs two
    ''' folders to ~/Scripts/Scripts.js. Moving the page to another folder depth breaks the link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Creates the heading label in the table header. The inherited field is assigned before
    ''' configuration, so the code-behind works with the same instance that renders.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ' TemplateControl binds the control to this page for path and resource resolution.
        ' ApplyStyleSheetSkin then applies any StyleSheetTheme skin first, so the explicit
        ' properties set afterwards override it. Every builder below follows the same order.
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Must not change: validators find their target by this string, and posted values are
        ' matched back to the control by it.
        ctrl.ID = "lblinform"
        ctrl.Text = "General Options (Select where applicable)"
        Return ctrl
    End Function

    ''' <summary>
    ''' The '-' entry has an empty Value, so SelectedValue is empty when no gender filter is picked.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Text = "Male"
        item.Value = "Male"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "Female"
        item.Value = "Female"
        Return item
    End Function

    ''' <summary>
    ''' Adds blank, Male and Female in display order. Because the blank entry comes first, it is
    ''' selected on a fresh page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control3()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control4()
        __ctrl.Add(secondItem)
        Dim thirdItem As ListItem = __BuildControl__control5()
        __ctrl.Add(thirdItem)
    End Sub

    ''' <summary>
    ''' The gender list has no AutoPostBack and no validator. Its choice travels with whichever
    ''' button posts the form, and leaving it blank is allowed.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopGender() As DropDownList
        Dim ctrl As New DropDownList()
        dopGender = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopGender"
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    ''' <summary>
    ''' Seeds the year list with a blank entry before the code-behind binds real years.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control7()
        __ctrl.Add(firstItem)
    End Sub

    ''' <summary>
    ''' The academic year list drives the term list through its postback handler, and it is one of
    ''' the three required inputs for the student reports.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopAccYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopAccYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopAccYear"
        ' AppendDataBoundItems keeps the '-' entry when years are bound, and bound rows are added
        ' after it. With the default False, DataBind would clear the blank.
        ctrl.AppendDataBoundItems = True
        ' Each bound row must expose AcademicYear for display and YearID for the value; DataBind
        ' throws if the data source lacks either field.
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ' AutoPostBack posts as soon as a year is picked, raising dopAccYear_SelectedIndexChanged.
        ' DropDownList does not validate on this postback by default, so it runs even while the
        ' student ID box is empty.
        ctrl.AutoPostBack = True
        __BuildControl__control6(ctrl.Items)
        AddHandler ctrl.SelectedIndexChanged, AddressOf dopAccYear_SelectedIndexChanged
        Return ctrl
    End Function

    ''' <summary>
    ''' RequiredFieldValidator compares the trimmed value with InitialValue, which defaults to an
    ''' empty string. Leaving the year on '-' therefore fails the check. The validator sits in group
    ''' stdID, so the four student link buttons refuse to post until a year is chosen.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "dopAccYear"
        ctrl.ErrorMessage = "Student ID Require"
        ' SetFocusOnError moves keyboard focus to the year list when the check fails, so the user
        ' lands on the missing input.
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        ' The '*' literal becomes the validator's inner content and appears beside the list on
        ' failure. ErrorMessage is kept separately for summary display.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control9()
        __ctrl.Add(firstItem)
    End Sub

    ''' <summary>
    ''' Unlike the year and class lists, the term list leaves AppendDataBoundItems at False. When
    ''' the code-behind binds terms, the '-' entry is removed and the first bound term becomes
    ''' selected, so RequiredFieldValidator5 fails only while the list is still unbound. Bound rows
    ''' need TermName and TermID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopTerm() As DropDownList
        Dim ctrl As New DropDownList()
        dopTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __BuildControl__control8(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Second member of stdID after the year check. Together with rStdID, all three must pass
    ''' before a student report button posts.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator5"
        ctrl.ControlToValidate = "dopTerm"
        ctrl.ErrorMessage = "Student ID Require"
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "Day"
        item.Value = "Day"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Text = "Boarding"
        item.Value = "Boarding"
        Return item
    End Function

    ''' <summary>
    ''' Adds blank, Day and Boarding; each real entry uses its text as its value, so handlers see
    ''' exactly "Day" or "Boarding".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control11()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control12()
        __ctrl.Add(secondItem)
        Dim thirdItem As ListItem = __BuildControl__control13()
        __ctrl.Add(thirdItem)
    End Sub

    ''' <summary>
    ''' Optional filter with no validator and no postback. A blank selection yields an empty Value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopDayBoarding() As DropDownList
        Dim ctrl As New DropDownList()
        dopDayBoarding = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopDayBoarding"
        __BuildControl__control10(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' An empty 700-pixel panel. The controls and markup chunks that follow are added to the
    ''' content control, not to this panel, so it has no children from this page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlPanel1() As Panel
        Dim ctrl As New Panel()
        Panel1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Panel1"
        ctrl.Width = New Unit(700.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' AutoPostBack posts when the text changes and the box loses focus, raising
    ''' txtStudentID_TextChanged. TextBox does not validate on that postback by default, so the
    ''' handler can run with an empty ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As TextBox
        Dim ctrl As New TextBox()
        txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        ctrl.AutoPostBack = True
        AddHandler ctrl.TextChanged, AddressOf txtStudentID_TextChanged
        Return ctrl
    End Function

    ''' <summary>
    ''' Because the value is trimmed before comparison, an ID of three spaces counts as empty and
    ''' fails. This is the check that gives group stdID its meaning: no student report button posts
    ''' without an ID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrStdID() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        rStdID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rStdID"
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Student ID Require"
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' LinkButton validates by default, and ValidationGroup limits the check to stdID, so this
    ''' posts only when the student ID, year and term checks all pass; the class and date validators
    ''' are ignored.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlltbnStdFinStatement() As LinkButton
        Dim ctrl As New LinkButton()
        ltbnStdFinStatement = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ltbnStdFinStatement"
        ctrl.Text = "Financial Details"
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf ltbnStdFinStatement_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Same stdID gate as Financial Details; the bill handler runs only with an ID, year and term
    ''' present.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnstdBill() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnstdBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnstdBill"
        ctrl.Text = "Student Bill"
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf lbtnstdBill_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Same stdID gate; lbtnstdPmnts_Click is reached only after the three student inputs pass.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnstdPmnts() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnstdPmnts = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnstdPmnts"
        ctrl.Text = "Term Payments"
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf lbtnstdPmnts_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' The browser shows the confirm dialog before the postback script. Choosing Cancel makes
    ''' onclick return false, so neither validation nor lbtnStdPermit_Click runs. On OK, the stdID
    ''' checks still apply.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnStdPermit() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnStdPermit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnStdPermit"
        ctrl.ValidationGroup = "stdID"
        ctrl.OnClientClick = "return confirm('Sure you want to generate permit for student? This will replace any previous permit')"
        Dim parser As IParserAccessor = ctrl
        ' The label comes from a literal child rather than Text; the leading line break and spaces
        ' collapse to a single space when rendered.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Permit"))
        AddHandler ctrl.Click, AddressOf lbtnStdPermit_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control15()
        __ctrl.Add(firstItem)
    End Sub

    ''' <summary>
    ''' The class list keeps '-Choose-' above bound rows through AppendDataBoundItems, so the
    ''' empty-valued first entry stays selectable and the class validators can fail on it. Bound
    ''' rows need ClassName and ClassID.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopClass() As DropDownList
        Dim ctrl As New DropDownList()
        dopClass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopClass"
        ctrl.DataTextField = "ClassName"
        ctrl.DataValueField = "ClassID"
        ctrl.AppendDataBoundItems = True
        __BuildControl__control14(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Guards the classGroup buttons, Class Full Paymaent and Print Bills, so neither posts while
    ''' '-Choose-' is selected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "dopClass"
        ctrl.ErrorMessage = "Class Required"
        ctrl.SetFocusOnError = True
        ctrl.ValidationGroup = "classGroup"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Checks the same list under group stdID_2. It fires only for a control posting with that
    ''' group and is independent of classGroup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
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

    ''' <summary>
    ''' No ValidationGroup means this button only triggers validators without a group. Every
    ''' validator built here has a named group, so Class Debtors posts even while '-Choose-' is
    ''' selected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnClassLstrpt() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnClassLstrpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnClassLstrpt"
        ctrl.Text = "Class Debtors"
        AddHandler ctrl.Click, AddressOf lbtnClassLstrpt_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Member of classGroup, so RequiredFieldValidator3 must pass before lbtnClassTermnalRpt_Click
    ''' runs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnClassTermnalRpt() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnClassTermnalRpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnClassTermnalRpt"
        ctrl.Text = "Class Full Paymaent"
        ctrl.ValidationGroup = "classGroup"
        AddHandler ctrl.Click, AddressOf lbtnClassTermnalRpt_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' The label comes from a literal child; there is no group, so the button posts with no
    ''' validation from this page's validators.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton5() As LinkButton
        Dim ctrl As New LinkButton()
        LinkButton5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton5"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Current Balance List"))
        AddHandler ctrl.Click, AddressOf LinkButton5_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Two gates in order: the browser confirm, then classGroup validation. Cancel stops
    ''' everything, and a missing class blocks the postback after OK.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnAllTerminalRpt() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnAllTerminalRpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnAllTerminalRpt"
        ctrl.ValidationGroup = "classGroup"
        ctrl.OnClientClick = "return confirm('This will send directly to printer.Sure you want to Print all Bills for selected class?')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Print Bills"))
        AddHandler ctrl.Click, AddressOf lbtnAllTerminalRpt_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' The literal contains a line break between the words, which renders as a space. The button
    ''' has no group and posts unvalidated.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton6() As LinkButton
        Dim ctrl As New LinkButton()
        LinkButton6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton6"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Old " & vbCrLf & "            Debtors"))
        AddHandler ctrl.Click, AddressOf LinkButton6_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' The school-wide buttons, Debtors List, Full Paymant and Current Balances, set no group and
    ''' depend on no input from this page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnSchAdmisionList() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnSchAdmisionList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnSchAdmisionList"
        ctrl.Text = "Debtors List"
        AddHandler ctrl.Click, AddressOf lbtnSchAdmisionList_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnSchClassList() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnSchClassList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnSchClassList"
        ctrl.Text = "Full Paymant"
        AddHandler ctrl.Click, AddressOf lbtnSchClassList_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Clicks are routed to LinkButton3_Click, the handler named in AddHandler below, not to one
    ''' named after this button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton7() As LinkButton
        Dim ctrl As New LinkButton()
        LinkButton7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton7"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Current Balances"))
        AddHandler ctrl.Click, AddressOf LinkButton3_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' The three today's buttons take no validation group, so they post without requiring any of
    ''' the page's inputs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnTodayFeesDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnTodayFeesDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnTodayFeesDetails"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Today's Fees Details"))
        AddHandler ctrl.Click, AddressOf lbtnTodayFeesDetails_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbtntodayPmtSum() As LinkButton
        Dim ctrl As New LinkButton()
        lbtntodayPmtSum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtntodayPmtSum"
        ctrl.Text = "Today's Payment Summary"
        AddHandler ctrl.Click, AddressOf lbtntodayPmtSum_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnTodayPmtDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnTodayPmtDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnTodayPmtDetails"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Other Payment Details"))
        AddHandler ctrl.Click, AddressOf lbtnTodayPmtDetails_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' A confirm dialog guards the school-wide permit run. Cancel stops the postback; OK posts with
    ''' no validation because no group is set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnAllPermit() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnAllPermit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnAllPermit"
        ctrl.OnClientClick = "return confirm('Sure you want to generate permit for School? This will replace any previous permit')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Permit"))
        AddHandler ctrl.Click, AddressOf lbtnAllPermit_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Permitted and Not Permitted Students also post without validation, since neither sets a
    ''' group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnPermitedStd() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnPermitedStd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPermitedStd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Permitted Students"))
        AddHandler ctrl.Click, AddressOf lbtnPermitedStd_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnNotPermitedstd() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnNotPermitedstd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnNotPermitedstd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Not Permitted Students"))
        AddHandler ctrl.Click, AddressOf lbtnNotPermitedstd_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' dbpFrom and dbpTo share the same DateFormat and DisplayType, so the two pickers render
    ''' alike; keep them in step when changing either.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldbpFrom() As BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
        dbpFrom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dbpFrom"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
        Return ctrl
    End Function

    ''' <summary>
    ''' The Periodic group requires both dates before a date-range report posts. ControlToValidate
    ''' names the picker's ID, so renaming the picker breaks this link. Unlike the other validators,
    ''' SetFocusOnError is not set here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator6"
        ctrl.ControlToValidate = "dbpFrom"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Upper bound of the date range; validated by RequiredFieldValidator2 in the same Periodic
    ''' group as the start date.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldbpTo() As BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
        dbpTo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dbpTo"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "dbpTo"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control17()
        __ctrl.Add(firstItem)
    End Sub

    ''' <summary>
    ''' Payment type is not covered by any Periodic validator, so the blank '-' entry with its empty
    ''' Value is a valid choice posted with the dates. Bound rows need Type and TypeID, and
    ''' AppendDataBoundItems keeps the blank above them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopPaymentType() As DropDownList
        Dim ctrl As New DropDownList()
        dopPaymentType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopPaymentType"
        ctrl.DataTextField = "Type"
        ctrl.DataValueField = "TypeID"
        ctrl.AppendDataBoundItems = True
        __BuildControl__control16(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Fees Details, Payment Summary and Other Payment Details all sit in Periodic, so each needs
    ''' both dates but no student or class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnFessDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnFessDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnFessDetails"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Fees Details"))
        AddHandler ctrl.Click, AddressOf lbtnFessDetails_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnPmtSum() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnPmtSum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPmtSum"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Payment Summary"))
        AddHandler ctrl.Click, AddressOf lbtnPmtSum_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbtnPmtDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnPmtDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPmtDetails"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Other Payment " & vbCrLf & "                            Details"))
        AddHandler ctrl.Click, AddressOf lbtnPmtDetails_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the mainContent template. Each AddParsedSubObject appends to the content control, and
    ''' render order is call order. The literal HTML fragments and controls must therefore stay
    ''' interleaved exactly as here; moving one call moves that control within the table markup and
    ''' can leave tags unbalanced.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th> Bursery: Reports</th></tr>" & vbCrLf & "             <tr><td align=""center"">"))
        ' The label is placed between literals that open and close its header cell, so it renders
        ' inside the table header.
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            " & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Gender:"))
        Dim genderList As DropDownList = __BuildControldopGender()
        parser.AddParsedSubObject(genderList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Academic year:"))
        Dim yearList As DropDownList = __BuildControldopAccYear()
        parser.AddParsedSubObject(yearList)
        Dim yearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(yearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             Term:"))
        Dim termList As DropDownList = __BuildControldopTerm()
        parser.AddParsedSubObject(termList)
        Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
        parser.AddParsedSubObject(termValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Day/Boarding:"))
        Dim dayBoardingList As DropDownList = __BuildControldopDayBoarding()
        parser.AddParsedSubObject(dayBoardingList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>         " & vbCrLf & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "                                                        " & vbCrLf & "    <br />" & vbCrLf & "    "))
        ' The panel is added as a sibling of the surrounding markup, not as a container for what
        ' follows.
        Dim optionsPanel As Panel = __BuildControlPanel1()
        parser.AddParsedSubObject(optionsPanel)
        ' CreateResourceBasedLiteralControl takes an offset and a length into the page's string
        ' resource and renders that slice as literal markup. The chunks follow on without gaps:
        ' 148779 + 365 = 149144, which is where the next chunk starts.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(148779, 365, True))
        Dim studentIdBox As TextBox = __BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim studentIdValidator As RequiredFieldValidator = __BuildControlrStdID()
        parser.AddParsedSubObject(studentIdValidator)
        ' The next slice continues the chain: 149144 + 303 = 149447, the start of the chunk after
        ' the permit button.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(149144, 303, True))
        Dim finStatementButton As LinkButton = __BuildControlltbnStdFinStatement()
        parser.AddParsedSubObject(finStatementButton)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
        Dim studentBillButton As LinkButton = __BuildControllbtnstdBill()
        parser.AddParsedSubObject(studentBillButton)
        parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim studentPaymentsButton As LinkButton = __BuildControllbtnstdPmnts()
        parser.AddParsedSubObject(studentPaymentsButton)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim studentPermitButton As LinkButton = __BuildControllbtnStdPermit()
        parser.AddParsedSubObject(studentPermitButton)
        ' 149447 + 629 = 150076, the offset the chunk after Print Bills begins at.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(149447, 629, True))
        Dim classList As DropDownList = __BuildControldopClass()
        parser.AddParsedSubObject(classList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim classGroupValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(classGroupValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(classValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    <table>" & vbCrLf & "                    <tr><td>" & vbCrLf & "                        "))
        Dim classDebtorsButton As LinkButton = __BuildControllbtnClassLstrpt()
        parser.AddParsedSubObject(classDebtorsButton)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
        Dim classFullPaymentButton As LinkButton = __BuildControllbtnClassTermnalRpt()
        parser.AddParsedSubObject(classFullPaymentButton)
        parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
        Dim balanceListButton As LinkButton = __BuildControlLinkButton5()
        parser.AddParsedSubObject(balanceListButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr> " & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim printBillsButton As LinkButton = __BuildControllbtnAllTerminalRpt()
        parser.AddParsedSubObject(printBillsButton)
        ' 150076 + 632 = 150708, then 150708 + 503 = 151211 for the chunks around Old Debtors and
        ' after Not Permitted Students.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(150076, 632, True))
        Dim oldDebtorsButton As LinkButton = __BuildControlLinkButton6()
        parser.AddParsedSubObject(oldDebtorsButton)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(150708, 503, True))
        Dim debtorsListButton As LinkButton = __BuildControllbtnSchAdmisionList()
        parser.AddParsedSubObject(debtorsListButton)
        parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td style=""width: 142px"">"))
        Dim fullPaymentButton As LinkButton = __BuildControllbtnSchClassList()
        parser.AddParsedSubObject(fullPaymentButton)
        parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
        Dim currentBalancesButton As LinkButton = __BuildControlLinkButton7()
        parser.AddParsedSubObject(currentBalancesButton)
        parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim todayFeesButton As LinkButton = __BuildControllbtnTodayFeesDetails()
        parser.AddParsedSubObject(todayFeesButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim todaySummaryButton As LinkButton = __BuildControllbtntodayPmtSum()
        parser.AddParsedSubObject(todaySummaryButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        Dim todayPaymentsButton As LinkButton = __BuildControllbtnTodayPmtDetails()
        parser.AddParsedSubObject(todayPaymentsButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim allPermitButton As LinkButton = __BuildControllbtnAllPermit()
        parser.AddParsedSubObject(allPermitButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim permittedButton As LinkButton = __BuildControllbtnPermitedStd()
        parser.AddParsedSubObject(permittedButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim notPermittedButton As LinkButton = __BuildControllbtnNotPermitedstd()
        parser.AddParsedSubObject(notPermittedButton)
        ' 151211 + 362 = 151573, the offset used by the closing chunk after the last button.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(151211, 362, True))
        Dim fromPicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbpFrom()
        parser.AddParsedSubObject(fromPicker)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim fromValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
        parser.AddParsedSubObject(fromValidator)
        parser.AddParsedSubObject(New LiteralControl("</td>                           " & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>To:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim toPicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbpTo()
        parser.AddParsedSubObject(toPicker)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim toValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(toValidator)
        parser.AddParsedSubObject(New LiteralControl("</td>                           " & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        " & vbCrLf & "                        <tr><td>Payment Type:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim paymentTypeList As DropDownList = __BuildControldopPaymentType()
        parser.AddParsedSubObject(paymentTypeList)
        parser.AddParsedSubObject(New LiteralControl("                              </td>                           " & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>                        " & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim feesDetailsButton As LinkButton = __BuildControllbtnFessDetails()
        parser.AddParsedSubObject(feesDetailsButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                <td>" & vbCrLf & "                            "))
        Dim paymentSummaryButton As LinkButton = __BuildControllbtnPmtSum()
        parser.AddParsedSubObject(paymentSummaryButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td colspan=""3"">"))
        Dim paymentDetailsButton As LinkButton = __BuildControllbtnPmtDetails()
        parser.AddParsedSubObject(paymentDetailsButton)
        ' The final slice runs from 151573 for 371 characters, ending at 151944, and closes out
        ' the main content.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(151573, 371, True))
    End Sub

    ''' <summary>
    ''' Configures the page itself and registers the content templates. It runs from
    ''' FrameworkInitialize on every request, before the page lifecycle events.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As mycashier_reports_default_aspx)
        ' The master page can only be chosen up to PreInit; setting it here, during framework
        ' initialization, is early enough. The content templates below are keyed to its
        ' placeholders.
        __ctrl.MasterPageFile = "~/myCashier/iCash.master"
        ' Restores the browser's scroll position after postbacks, which matters because the year
        ' list and student ID box post back on their own.
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        ' InitializeCulture runs while the tree is being set up, so an override in the code-behind
        ' can set the culture before any content controls are instantiated.
        Me.InitializeCulture()
        ' "headContent" and "mainContent" must match ContentPlaceHolder IDs in iCash.master. The
        ' master instantiates these templates, which is when the builder methods run.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace from around the Content blocks; it adds no controls.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs once per request before the lifecycle. The base class comes first, then the string
    ''' resource, the control tree, the dependencies and input validation, in that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree so the resource pointer is in place before any
        ' resource-based literal chunk is created.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Re-registers the wrapped paths prepared once in the constructor.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so form, query string and cookie values are checked for
        ' markup when first read. A student ID containing such text raises an exception instead of
        ' reaching the handlers.
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value that the base page uses to tell this page type apart from others.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1801298726
    End Function

    ''' <summary>
    ''' Delegates to the base page, which runs the full lifecycle: building the tree through
    ''' FrameworkInitialize, loading posted data, validation, raising the wired events and
    ''' rendering.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

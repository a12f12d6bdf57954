' Builds the control tree of the bursary reports page at ~/myHead/Financial.aspx and hands each
' request to the page pipeline. The constructor loads the shared string resource and file
' dependencies once; FrameworkInitialize then points the page at that resource and builds the
' tree. __BuildControlTree picks the iHead.master master page and registers two content templates,
' headContent and mainContent. When the master page instantiates mainContent,
' __BuildControlContent2 calls one builder per control in render order and interleaves static
' markup between them. Each builder stores its control in a page field, wires its handler and sets
' its validation group.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' The page class the runtime instantiates for Financial.aspx. It inherits myHead_Financial, so
''' every control field and every event handler wired below belongs to that base type. Implementing
''' IHttpHandler lets the runtime route requests straight to ProcessRequest.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myhead_financial_aspx
    Inherits myHead_Financial
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances in the application domain. It is set once, after the first
    ''' constructor has filled the two shared fields below, so later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' String resource handle that the first constructed instance reads. FrameworkInitialize hands
    ''' it to SetStringResourcePointer, and CreateResourceBasedLiteralControl later slices the
    ''' static markup out of it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped set of source files this page depends on. It is built once and attached to every
    ''' instance in FrameworkInitialize, so a change to any listed file invalidates the page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the page's virtual path on every instance. The shared resource and dependency setup
    ''' runs only while __initialized is still False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Sets the path before anything else runs, so code that resolves relative URLs, such as
        ' the ../Scripts/Scripts.js reference in the head content, has the page's own location to
        ' work from.
        MyBase.AppRelativeVirtualPath = "~/myHead/Financial.aspx"
        ' Only the first instance pays for reading the resource and wrapping the dependencies.
        ' Every later instance reuses the shared values.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' A VB array bound of 3 gives indices 0 through 3, so this holds four paths: the page,
            ' the master page and the two code-behind files.
            Dim dependencies(3) As String
            dependencies(0) = "~/myHead/Financial.aspx"
            dependencies(1) = "~/myHead/iHead.master"
            dependencies(2) = "~/myHead/iHead.master.cs"
            dependencies(3) = "~/myHead/Financial.aspx.cs"
            ' The wrapped form is what AddWrappedFileDependencies expects in FrameworkInitialize.
            ' Storing it avoids rebuilding it on every request.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Set last, so the flag is only True once both shared fields above hold values.
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30000000 seconds works out to roughly 347 days
        ' (30000000 / 86400). This effectively lifts the execution time limit on long report
        ' requests.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Template body for the master page's headContent placeholder. It adds only a literal script
    ''' tag, and the relative src is resolved from the page's folder, /myHead.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <script src=""../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Builds the heading label inside the reports table. It follows the pattern every builder here
    ''' uses: store the control in the page field, set TemplateControl to this page, apply any theme
    ''' skin, set the ID, set the properties, then return the control to the caller, which adds it
    ''' to the tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Label
        Dim ctrl As New Label()
        lblinform = ctrl
        ' TemplateControl ties the control to this page, so relative paths and template resolution
        ' work before it joins the tree.
        ctrl.TemplateControl = Me
        ' Applies the stylesheet theme's skin before the properties below run, so values set here
        ' override the skin's values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = "General Options (Select where applicable)"
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder entry for the gender list. Because its value is empty, code reading
    ''' SelectedValue gets an empty string while no gender is chosen.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Text = "Male"
        item.Value = "Male"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "Female"
        item.Value = "Female"
        Return item
    End Function

    ''' <summary>
    ''' Fills dopGender with its three static entries in display order: placeholder, Male, Female.
    ''' The placeholder is first, so it is selected by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control3()
        __ctrl.Add(emptyItem)
        Dim maleItem As ListItem = __BuildControl__control4()
        __ctrl.Add(maleItem)
        Dim femaleItem As ListItem = __BuildControl__control5()
        __ctrl.Add(femaleItem)
    End Sub

    ''' <summary>
    ''' Static gender filter. It has no data fields and no validator, so leaving it on "-" is
    ''' accepted by every validation group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopGender() As DropDownList
        Dim ctrl As New DropDownList()
        dopGender = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopGender"
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    ''' <summary>
    ''' Adds the single placeholder that heads the academic year list.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control7()
        __ctrl.Add(emptyItem)
    End Sub

    ''' <summary>
    ''' Academic year list filled by data binding, with YearID as the value and AcademicYear as the
    ''' text shown.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopAccYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopAccYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopAccYear"
        ' Keeps the "-" placeholder when the list is data-bound. The bound years are appended
        ' after it instead of replacing it.
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ' Posts back as soon as the user picks a year, so the handler below runs without waiting
        ' for a button click.
        ctrl.AutoPostBack = True
        __BuildControl__control6(ctrl.Items)
        ' Runs dopAccYear_SelectedIndexChanged on that postback, after the page has loaded the
        ' posted selection.
        AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopAccYear_SelectedIndexChanged
        Return ctrl
    End Function

    ''' <summary>
    ''' Requires a year before any stdID button acts. The placeholder's empty value equals the
    ''' validator's default InitialValue, so leaving "-" selected fails validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ' ControlToValidate is matched against the ID string set in __BuildControldopAccYear, so
        ' renaming either one breaks validation.
        ctrl.ControlToValidate = "dopAccYear"
        ctrl.ErrorMessage = "Student ID Require"
        ctrl.SetFocusOnError = True
        ' This year is required only for buttons whose ValidationGroup is stdID, which are the
        ' four per-student actions.
        ctrl.ValidationGroup = "stdID"
        Dim parser As IParserAccessor = ctrl
        ' Child content replaces the inline text, so an asterisk shows beside the list while
        ' ErrorMessage is still available to a validation summary.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    ''' <summary>
    ''' Adds the single placeholder that heads the term list.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control9()
        __ctrl.Add(emptyItem)
    End Sub

    ''' <summary>
    ''' Term list bound with TermID as the value and TermName as the text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopTerm() As DropDownList
        Dim ctrl As New DropDownList()
        dopTerm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopTerm"
        ctrl.DataTextField = "TermName"
        ctrl.DataValueField = "TermID"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ' AppendDataBoundItems is not set on this list, so binding a data source to it clears this
        ' "-" entry and leaves only the bound terms.
        __BuildControl__control8(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Requires a term for the stdID group, using the same empty-value rule as the year validator.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "Day"
        item.Value = "Day"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Text = "Boarding"
        item.Value = "Boarding"
        Return item
    End Function

    ''' <summary>
    ''' Fills the boarding filter in display order: placeholder first, then Day, then Boarding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control11()
        __ctrl.Add(emptyItem)
        Dim dayItem As ListItem = __BuildControl__control12()
        __ctrl.Add(dayItem)
        Dim boardingItem As ListItem = __BuildControl__control13()
        __ctrl.Add(boardingItem)
    End Sub

    ''' <summary>
    ''' Static day or boarding filter. It has no validator, so "-" is accepted.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Fixed-width 700 pixel panel. No children are added to it in this code; the markup that
    ''' follows it in __BuildControlContent2 is added to the content as a sibling, not inside the
    ''' panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Student ID input. rStdID and the stdID buttons depend on its ID, txtStudentID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As TextBox
        Dim ctrl As New TextBox()
        txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes a non-blank student ID required for the stdID group. A textbox holding only whitespace
    ''' counts as empty, because the validator trims the value before comparing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Student financial statement link. Clicking it runs ltbnStdFinStatement_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlltbnStdFinStatement() As LinkButton
        Dim ctrl As New LinkButton()
        ltbnStdFinStatement = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ltbnStdFinStatement"
        ctrl.Text = "Financial Details"
        ' With group stdID, the student ID, year and term validators must all pass before the
        ' click handler runs.
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf Me.ltbnStdFinStatement_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnstdBill() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnstdBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnstdBill"
        ctrl.Text = "Student Bill"
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf Me.lbtnstdBill_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnstdPmnts() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnstdPmnts = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnstdPmnts"
        ctrl.Text = "Term Payments"
        ctrl.ValidationGroup = "stdID"
        AddHandler ctrl.Click, AddressOf Me.lbtnstdPmnts_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Per-student permit link, in the same stdID group as the other student actions.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnStdPermit() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnStdPermit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnStdPermit"
        ctrl.ValidationGroup = "stdID"
        ' If the user cancels the confirm dialog, the script returns false, so no postback happens
        ' and lbtnStdPermit_Click does not run.
        ctrl.OnClientClick = "return confirm('Sure you want to generate permit for student? This will replace any previous permit')"
        Dim parser As IParserAccessor = ctrl
        ' The button's caption comes from this child literal, including a line break and leading
        ' spaces, rather than from its Text property.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Permit"))
        AddHandler ctrl.Click, AddressOf Me.lbtnStdPermit_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Text = "-Choose-"
        item.Value = ""
        Return item
    End Function

    ''' <summary>
    ''' Adds "-Choose-" with an empty value, so the class validators fail until a real class is
    ''' picked.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control15()
        __ctrl.Add(emptyItem)
    End Sub

    ''' <summary>
    ''' Class list bound with ClassID as the value and ClassName as the text. AppendDataBoundItems
    ''' keeps "-Choose-" above the bound classes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Requires a class for the classGroup buttons, which are Class Full Payment and Print Bills.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Checks dopClass a second time under group stdID_2. It fires only for a control whose
    ''' ValidationGroup is stdID_2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Class Debtors has no ValidationGroup. Every validator built here has a named group, so
    ''' clicking it checks none of them, and the handler runs even with no class selected.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnClassLstrpt() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnClassLstrpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnClassLstrpt"
        ctrl.Text = "Class Debtors"
        AddHandler ctrl.Click, AddressOf Me.lbtnClassLstrpt_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' In classGroup, so a class must be chosen before lbtnClassTermnalRpt_Click runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnClassTermnalRpt() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnClassTermnalRpt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnClassTermnalRpt"
        ctrl.Text = "Class Full Paymaent"
        ctrl.ValidationGroup = "classGroup"
        AddHandler ctrl.Click, AddressOf Me.lbtnClassTermnalRpt_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' School-wide balance list. It has no validation group, and its caption comes from the child
    ''' literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton5() As LinkButton
        Dim ctrl As New LinkButton()
        LinkButton5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton5"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Current Balance List"))
        AddHandler ctrl.Click, AddressOf Me.LinkButton5_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Combines classGroup validation with a confirm dialog. The postback happens only if a class
    ''' is chosen and the user accepts the prompt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
        AddHandler ctrl.Click, AddressOf Me.lbtnAllTerminalRpt_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Old debtors report. It has no validation group, so no selection is required.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton6() As LinkButton
        Dim ctrl As New LinkButton()
        LinkButton6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton6"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Old " & vbCrLf & "            Debtors"))
        AddHandler ctrl.Click, AddressOf Me.LinkButton6_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' School-wide debtors list with no validation group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnSchAdmisionList() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnSchAdmisionList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnSchAdmisionList"
        ctrl.Text = "Debtors List"
        AddHandler ctrl.Click, AddressOf Me.lbtnSchAdmisionList_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' School-wide full-payment list with no validation group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnSchClassList() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnSchClassList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnSchClassList"
        ctrl.Text = "Full Paymant"
        AddHandler ctrl.Click, AddressOf Me.lbtnSchClassList_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' This button's clicks are handled by LinkButton3_Click, so changes to that handler also
    ''' affect this button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLinkButton7() As LinkButton
        Dim ctrl As New LinkButton()
        LinkButton7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LinkButton7"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Current Balances"))
        AddHandler ctrl.Click, AddressOf Me.LinkButton3_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Today's fees details. It needs no input and no validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnTodayFeesDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnTodayFeesDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnTodayFeesDetails"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Today's Fees Details"))
        AddHandler ctrl.Click, AddressOf Me.lbtnTodayFeesDetails_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Today's payment summary, also with no validation group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtntodayPmtSum() As LinkButton
        Dim ctrl As New LinkButton()
        lbtntodayPmtSum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtntodayPmtSum"
        ctrl.Text = "Today's Payment Summary"
        AddHandler ctrl.Click, AddressOf Me.lbtntodayPmtSum_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Today's other payment details. Its caption comes from the child literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnTodayPmtDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnTodayPmtDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnTodayPmtDetails"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Other Payment Details"))
        AddHandler ctrl.Click, AddressOf Me.lbtnTodayPmtDetails_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' School-wide permit action. It has no validation group, so only the confirm dialog below
    ''' stands between the click and lbtnAllPermit_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnAllPermit() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnAllPermit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnAllPermit"
        ' Cancelling the dialog returns false and stops the postback. Accepting it lets the
        ' replacing permit run for the whole school.
        ctrl.OnClientClick = "return confirm('Sure you want to generate permit for School? This will replace any previous permit')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Permit"))
        AddHandler ctrl.Click, AddressOf Me.lbtnAllPermit_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Lists permitted students with no validation group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnPermitedStd() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnPermitedStd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPermitedStd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Permitted Students"))
        AddHandler ctrl.Click, AddressOf Me.lbtnPermitedStd_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Lists students without a permit, also with no validation group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnNotPermitedstd() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnNotPermitedstd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnNotPermitedstd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Not Permitted Students"))
        AddHandler ctrl.Click, AddressOf Me.lbtnNotPermitedstd_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Start date for the periodic reports, using the BasicDatePicker control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldbpFrom() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As New Global.BasicFrame.WebControls.BasicDatePicker()
        dbpFrom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dbpFrom"
        ' Displays dates as an abbreviated weekday, the day without a leading zero and the full
        ' month name, followed by the four-digit year in parentheses.
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = Global.BasicFrame.WebControls.DatePickerDisplayType.Date
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the From date required for the Periodic group's three buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' End date for the periodic reports. It is configured like dbpFrom.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldbpTo() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As New Global.BasicFrame.WebControls.BasicDatePicker()
        dbpTo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dbpTo"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = Global.BasicFrame.WebControls.DatePickerDisplayType.Date
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the To date required for the Periodic group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
        Dim emptyItem As ListItem = __BuildControl__control17()
        __ctrl.Add(emptyItem)
    End Sub

    ''' <summary>
    ''' Payment type list bound with TypeID as the value and Type as the text. It has no validator,
    ''' so "-" passes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ''' Periodic fees details. Both date validators must pass before lbtnFessDetails_Click runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnFessDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnFessDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnFessDetails"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Fees Details"))
        AddHandler ctrl.Click, AddressOf Me.lbtnFessDetails_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Periodic payment summary, gated by the same two date validators.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnPmtSum() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnPmtSum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPmtSum"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Payment Summary"))
        AddHandler ctrl.Click, AddressOf Me.lbtnPmtSum_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Periodic other payment details. It is in the Periodic group, and its caption comes from the
    ''' child literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbtnPmtDetails() As LinkButton
        Dim ctrl As New LinkButton()
        lbtnPmtDetails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnPmtDetails"
        ctrl.ValidationGroup = "Periodic"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Other Payment " & vbCrLf & "                            Details"))
        AddHandler ctrl.Click, AddressOf Me.lbtnPmtDetails_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Template body for the master page's mainContent placeholder. Controls render in the order
    ''' they are added, so each builder call must stay between the literal markup pieces that open
    ''' and close its table cell. Moving a call would move the control in the HTML.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th> Bursery: Reports</th></tr>" & vbCrLf & "             <tr><td align=""center"">"))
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
        ' The panel is added before the first resource literal, so it renders above the student
        ' section's markup rather than wrapping it.
        Dim mainPanel As Panel = __BuildControlPanel1()
        parser.AddParsedSubObject(mainPanel)
        ' The two numbers are an offset and a length into the string resource. The slices are
        ' contiguous: 81868 + 365 = 82233, which is exactly where the next slice begins.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(81868, 365, True))
        Dim studentIdBox As TextBox = __BuildControltxtStudentID()
        parser.AddParsedSubObject(studentIdBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim studentIdValidator As RequiredFieldValidator = __BuildControlrStdID()
        parser.AddParsedSubObject(studentIdValidator)
        ' Starts at 82233, where the previous slice ended, and its 303 characters run to 82536.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(82233, 303, True))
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
        ' Continues at 82536 for 629 characters, ending at 83165. Here the student section gives
        ' way to the class selector.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(82536, 629, True))
        Dim classList As DropDownList = __BuildControldopClass()
        parser.AddParsedSubObject(classList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(classValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim classValidator2 As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(classValidator2)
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
        ' Continues at 83165 for 632 characters, ending at 83797.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(83165, 632, True))
        Dim oldDebtorsButton As LinkButton = __BuildControlLinkButton6()
        parser.AddParsedSubObject(oldDebtorsButton)
        ' Continues at 83797 for 503 characters, ending at 84300.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(83797, 503, True))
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
        Dim todayPaymentSumButton As LinkButton = __BuildControllbtntodayPmtSum()
        parser.AddParsedSubObject(todayPaymentSumButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        Dim todayPaymentDetailsButton As LinkButton = __BuildControllbtnTodayPmtDetails()
        parser.AddParsedSubObject(todayPaymentDetailsButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim allPermitButton As LinkButton = __BuildControllbtnAllPermit()
        parser.AddParsedSubObject(allPermitButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim permittedButton As LinkButton = __BuildControllbtnPermitedStd()
        parser.AddParsedSubObject(permittedButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
        Dim notPermittedButton As LinkButton = __BuildControllbtnNotPermitedstd()
        parser.AddParsedSubObject(notPermittedButton)
        ' Continues at 84300 for 362 characters, ending at 84662. This slice precedes the From
        ' date picker.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(84300, 362, True))
        Dim fromPicker As Global.BasicFrame.WebControls.BasicDatePicker = __BuildControldbpFrom()
        parser.AddParsedSubObject(fromPicker)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim fromValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
        parser.AddParsedSubObject(fromValidator)
        parser.AddParsedSubObject(New LiteralControl("</td>                           " & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>To:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
        Dim toPicker As Global.BasicFrame.WebControls.BasicDatePicker = __BuildControldbpTo()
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
        Dim paymentSumButton As LinkButton = __BuildControllbtnPmtSum()
        parser.AddParsedSubObject(paymentSumButton)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td>" & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td colspan=""3"">"))
        Dim paymentDetailsButton As LinkButton = __BuildControllbtnPmtDetails()
        parser.AddParsedSubObject(paymentDetailsButton)
        ' The last slice starts at 84662 for 371 characters and closes the markup opened earlier
        ' in this template.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(84662, 371, True))
    End Sub

    ''' <summary>
    ''' Sets the page-level directives, then registers the two content templates. The templates are
    ''' not built here; the master page instantiates them into its placeholders later.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myhead_financial_aspx)
        ' The master page file must be set now, before the page's Init, or the content templates
        ' have nowhere to go.
        __ctrl.MasterPageFile = "~/myHead/iHead.master"
        __ctrl.Title = "Untitled Page"
        ' Applies the culture settings before any template builds controls, so culture-dependent
        ' formatting applies to them.
        Me.InitializeCulture()
        ' Each name must match a ContentPlaceHolder ID in iHead.master. A mismatched name causes
        ' an error when the master page applies its templates.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        ' Adds two whitespace literals directly to the page. Only the content templates produce
        ' visible markup.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs once per instance, before Init. The order matters: the base setup first, then the
    ''' resource pointer, then the tree, then the dependencies and input validation.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, because every CreateResourceBasedLiteralControl
        ' call reads offsets from this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Attaches the shared dependency list to this instance, so edits to any of the four files
        ' recompile the page.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so reading form, query string or cookie values that look
        ' like markup throws an exception instead of returning the values.
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed constant. The page framework uses it to identify this page type, for example
    ''' when checking view state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1801298726
    End Function

    ''' <summary>
    ''' Delegates the whole request to the base page pipeline. The pipeline runs FrameworkInitialize
    ''' and then the page events that fire the handlers wired above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

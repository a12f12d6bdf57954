' Builds the fees reports page's control tree at run time, with no markup parsing. The constructor
' records the page's path and, once per application domain, the list of files the compiled page
' depends on. FrameworkInitialize sets the string resource pointer and then calls
' BuildControlTree, which sets the master page and registers two content templates. Those
' templates call one Build method per control for every filter list, validator and report button.
' Each Build method assigns the new control to the inherited field of the same name before setting
' its properties. Four validation groups decide which inputs a button checks: stdID for the
' student buttons, classGroup and stdID_2 for the class list, and Periodic for the date range.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports BasicFrame.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class for the fees reports screen. It builds the filter lists, the student, class,
    ''' daily and periodic report buttons, and their validators, and places them in the master
    ''' page's head and main content. It also serves as its own HTTP handler.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_reports_default_aspx
        Inherits Global.myFund_Reports_Default
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page type. It is false until the first constructor run,
        ''' and after that the dependency setup in the constructor is skipped.
        ''' </summary>
        Private Shared pageInitialized As Boolean
        ''' <summary>
        ''' FrameworkInitialize passes this value to SetStringResourcePointer. The constructor
        ''' assigns it once, and every later instance reads that same value.
        ''' </summary>
        Private Shared pageStringResource As Object
        ''' <summary>
        ''' Holds the wrapped list of the four paths built in the constructor. FrameworkInitialize
        ''' registers it on each request's page instance.
        ''' </summary>
        Private Shared pageFileDependencies As Object

        ''' <summary>
        ''' The framework creates a new page instance for each request it handles, so this runs on
        ''' every request, while the shared block inside runs only on the first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is the page's own location under the application root. It matches the first
            ' dependency entry below, so both strings must change together if the page moves.
            MyBase.AppRelativeVirtualPath = "~/myFund/Reports/Default.aspx"
            ' Only the first instance fills the shared fields; later instances reuse the same
            ' string resource and dependency list.
            If Not pageInitialized Then
                pageStringResource = Nothing
                ' Upper bound 3 gives four entries. A change to any of these files invalidates the
                ' built page.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Reports/Default.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Reports/Default.aspx.cs"
                ' GetWrappedFileDependencies turns the virtual paths into the form that
                ' AddWrappedFileDependencies accepts later. It runs before the flag is set, so if
                ' it throws, the flag stays false and the next instance tries again.
                pageFileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, once both shared fields hold their values, so no instance skips the
                ' block while the dependency list is still unset.
                pageInitialized = True
            End If
            ' ScriptTimeout is in seconds and is set on every instance, not only on the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Fills the headContent area with one literal holding a script tag. The src is relative,
        ''' so the browser resolves it against the page URL: from the Reports folder under myFund it
        ''' climbs two folders to the Scripts folder at the application root.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As Control)
            ' The container is the content area the master hands in. Casting it to IParserAccessor
            ' lets the method add children in the same way the page parser would.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Builds the heading label shown above the filter row in the first table of the main
        ''' content.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLblinform() As Label
            Dim ctl As New Label()
            ' The page field is assigned as soon as the control exists, so event handlers reach
            ' this same instance.
            lblinform = ctl
            ctl.TemplateControl = Me
            ' The skin is applied before the properties below are set, so any value set explicitly
            ' here overrides the theme's skin.
            ctl.ApplyStyleSheetSkin(Me)
            ' The ID is set after the skin, as in every Build method here. Validators and client
            ' script find controls by these ID strings.
            ctl.ID = "lblinform"
            ctl.Text = "General Options (Select where applicable)"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildGenderItemNone() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' "-" posts an empty string, while Male and Female post their own text.
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildGenderItemMale() As ListItem
            Dim item As New ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildGenderItemFemale() As ListItem
            Dim item As New ListItem()
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        ''' <summary>
        ''' Adds the three gender choices in display order. On a first request no item is marked
        ''' selected, so the list shows the first item, and the form starts by posting the
        ''' placeholder's empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildGenderItems(ByVal items As ListItemCollection)
            Dim noneItem As ListItem = BuildGenderItemNone()
            items.Add(noneItem)
            Dim maleItem As ListItem = BuildGenderItemMale()
            items.Add(maleItem)
            Dim femaleItem As ListItem = BuildGenderItemFemale()
            items.Add(femaleItem)
        End Sub

        ''' <summary>
        ''' Gender has no validator, no AutoPostBack and no handler. Its value is read only when
        ''' some other control posts the form, and an empty value means no gender was chosen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopGender() As DropDownList
            Dim ctl As New DropDownList()
            dopGender = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopGender"
            BuildGenderItems(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildAccYearItemNone() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' The empty Value makes reqAcYear fail while "-" is selected, since a
            ' RequiredFieldValidator treats an empty value as nothing chosen.
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds only the placeholder. The real years come from data binding, which places them
        ''' after this item because of AppendDataBoundItems.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildAccYearItems(ByVal items As ListItemCollection)
            Dim noneItem As ListItem = BuildAccYearItemNone()
            items.Add(noneItem)
        End Sub

        ''' <summary>
        ''' Builds the academic year list. It is the only filter list on the page that posts back as
        ''' soon as its selection changes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopAccYear() As DropDownList
            Dim ctl As New DropDownList()
            dopAccYear = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopAccYear"
            ' Keeps the "-" item when years are data-bound; without it, binding would clear the
            ' list and reqAcYear could no longer catch an unselected year.
            ctl.AppendDataBoundItems = True
            ctl.DataTextField = "AcademicYear"
            ' DataTextField and DataValueField must match column names in the bound data; YearID
            ' is the value that posts back.
            ctl.DataValueField = "YearID"
            ' dopTerm uses the same fixed pixel width.
            ctl.Width = New Unit(100.0R, UnitType.Pixel)
            ' Changing the year posts back at once and runs dopAccYear_SelectedIndexChanged.
            ctl.AutoPostBack = True
            BuildAccYearItems(ctl.Items)
            ' On a postback caused by a change of year, SelectedIndexChanged is raised after the
            ' page's Load event, so this handler runs after any load-time code for that request.
            AddHandler ctl.SelectedIndexChanged, AddressOf dopAccYear_SelectedIndexChanged
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the validator that blocks the three student buttons while the year list still
        ''' shows its "-" placeholder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildReqAcYear() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            reqAcYear = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqAcYear"
            ' ControlToValidate is matched by control ID, so renaming dopAccYear, or any other
            ' validated control, needs the same change in its validator's string.
            ctl.ControlToValidate = "dopAccYear"
            ctl.ErrorMessage = "Student ID Require"
            ' When this validator fails in the browser, focus moves to the year list, so the user
            ' lands on the field to fix.
            ctl.SetFocusOnError = True
            ' Group "stdID" holds the year, term and student ID validators. The three student
            ' buttons use this group, so all three values must be filled before a statement, bill
            ' or term payments postback goes through.
            ctl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctl
            ' The "*" becomes the validator's visible text at its position. ErrorMessage is the
            ' text a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTermItemNone() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildTermItems(ByVal items As ListItemCollection)
            Dim noneItem As ListItem = BuildTermItemNone()
            items.Add(noneItem)
        End Sub

        ''' <summary>
        ''' Builds the term list. It has no AutoPostBack and no handler, so a change of term takes
        ''' effect only when another control posts the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopTerm() As DropDownList
            Dim ctl As New DropDownList()
            dopTerm = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopTerm"
            ' AppendDataBoundItems is not set here, so binding this list replaces the "-" item
            ' with the bound terms. After that the first term is selected by default and reqTerm
            ' passes.
            ctl.DataTextField = "TermName"
            ctl.DataValueField = "TermID"
            ctl.Width = New Unit(100.0R, UnitType.Pixel)
            BuildTermItems(ctl.Items)
            Return ctl
        End Function

        ''' <summary>
        ''' Same setup as reqAcYear, but aimed at dopTerm. While the list holds only the "-" item, a
        ''' click on any student button fails the stdID group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildReqTerm() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            reqTerm = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqTerm"
            ctl.ControlToValidate = "dopTerm"
            ctl.ErrorMessage = "Student ID Require"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDayBoardingItemNone() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDayBoardingItemDay() As ListItem
            Dim item As New ListItem()
            item.Text = "Day"
            item.Value = "Day"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDayBoardingItemBoarding() As ListItem
            Dim item As New ListItem()
            item.Text = "Boarding"
            item.Value = "Boarding"
            Return item
        End Function

        ''' <summary>
        ''' Adds "-", Day and Boarding in that order. As with gender, each text is also the posted
        ''' value, so renaming a text changes the string that code receives.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildDayBoardingItems(ByVal items As ListItemCollection)
            Dim noneItem As ListItem = BuildDayBoardingItemNone()
            items.Add(noneItem)
            Dim dayItem As ListItem = BuildDayBoardingItemDay()
            items.Add(dayItem)
            Dim boardingItem As ListItem = BuildDayBoardingItemBoarding()
            items.Add(boardingItem)
        End Sub

        ''' <summary>
        ''' Like dopGender, this list has no validator and no handler. Its empty first value stands
        ''' for no choice.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopDayBoarding() As DropDownList
            Dim ctl As New DropDownList()
            dopDayBoarding = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopDayBoarding"
            BuildDayBoardingItems(ctl.Items)
            Return ctl
        End Function

        ''' <summary>
        ''' Builds a 700-pixel panel that follows the filter table. BuildMainContent adds the report
        ''' sections after it to the same container rather than into the panel, so no children are
        ''' added to the panel here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildPanel1() As Panel
            Dim ctl As New Panel()
            Panel1 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Panel1"
            ctl.Width = New Unit(700.0R, UnitType.Pixel)
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the free-text student ID box, which rStdID checks for the stdID group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildTxtStudentID() As TextBox
            Dim ctl As New TextBox()
            txtStudentID = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtStudentID"
            ' Posts back when the text changes and the box loses focus, running
            ' txtStudentID_TextChanged. A TextBox does not cause validation by default, so this
            ' postback skips the "stdID" validators.
            ctl.AutoPostBack = True
            ' TextChanged is raised on the postback only when the posted text differs from the
            ' value held in view state. Posting the same ID again does not run the handler.
            AddHandler ctl.TextChanged, AddressOf txtStudentID_TextChanged
            Return ctl
        End Function

        ''' <summary>
        ''' Only non-empty input passes. RequiredFieldValidator trims the value before comparing it,
        ''' so a box holding only spaces still fails.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRStdID() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            rStdID = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "rStdID"
            ctl.ControlToValidate = "txtStudentID"
            ctl.ErrorMessage = "Student ID Require"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        ''' <summary>
        ''' A click validates the stdID group first. When the click handler runs on the server,
        ''' Page.IsValid reflects only that group's three validators.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLtbnStdFinStatement() As LinkButton
            Dim ctl As New LinkButton()
            ltbnStdFinStatement = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "ltbnStdFinStatement"
            ctl.Text = "Fund Details"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf ltbnStdFinStatement_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Follows the same pattern as the statement button, in the stdID group, with its own click
        ''' handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnstdBill() As LinkButton
            Dim ctl As New LinkButton()
            lbtnstdBill = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnstdBill"
            ctl.Text = "Student Bill"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf lbtnstdBill_Click
            Return ctl
        End Function

        ''' <summary>
        ''' The third stdID button. All three share one set of checks, so making a check stricter
        ''' affects every student report.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnstdPmnts() As LinkButton
            Dim ctl As New LinkButton()
            lbtnstdPmnts = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnstdPmnts"
            ctl.Text = "Term Payments"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf lbtnstdPmnts_Click
            Return ctl
        End Function

        ''' <summary>
        ''' The only placeholder with "-Choose-" as its text. Its empty value is what both class
        ''' validators test.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildClassItemChoose() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildClassItems(ByVal items As ListItemCollection)
            Dim chooseItem As ListItem = BuildClassItemChoose()
            items.Add(chooseItem)
        End Sub

        ''' <summary>
        ''' The class list has no AutoPostBack, so the chosen class is read only when a class report
        ''' button posts the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopClass() As DropDownList
            Dim ctl As New DropDownList()
            dopClass = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopClass"
            ctl.DataTextField = "ClassName"
            ctl.DataValueField = "ClassID"
            ' Keeps "-Choose-" at the top when classes are bound. Its empty value makes both class
            ' validators fail until a real class is picked.
            ctl.AppendDataBoundItems = True
            BuildClassItems(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator3"
            ' Both class validators check dopClass, each for its own group. This one serves
            ' "classGroup", used by Print Bills, and the next one serves "stdID_2".
            ctl.ControlToValidate = "dopClass"
            ctl.ErrorMessage = "Class Required"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "classGroup"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        ''' <summary>
        ''' Identical to RequiredFieldValidator3 except for its group. It renders its own "*" beside
        ''' the list, and that mark shows when a check of the stdID_2 group fails.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator1"
            ctl.ControlToValidate = "dopClass"
            ctl.ErrorMessage = "Class Required"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "stdID_2"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLbtnClassLstrpt() As LinkButton
            Dim ctl As New LinkButton()
            lbtnClassLstrpt = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnClassLstrpt"
            ctl.Text = "Class Debtors"
            ' No ValidationGroup is set, so this click runs only validators without a group. Every
            ' validator on this page has a group, so this posts back even when no class is chosen.
            AddHandler ctl.Click, AddressOf lbtnClassLstrpt_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Like Class Debtors, this button has no validation group, so it posts whether or not a
        ''' class is chosen. In that case dopClass.SelectedValue holds the empty placeholder value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnClassTermnalRpt() As LinkButton
            Dim ctl As New LinkButton()
            lbtnClassTermnalRpt = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnClassTermnalRpt"
            ctl.Text = "Class Full Payment"
            AddHandler ctl.Click, AddressOf lbtnClassTermnalRpt_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Current Balance List also has no group and no client-side confirm, so a click always
        ''' reaches its handler.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnCurrBal() As LinkButton
            Dim ctl As New LinkButton()
            lbtnCurrBal = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnCurrBal"
            ctl.Text = "Current Balance List"
            AddHandler ctl.Click, AddressOf lbtnCurrBal_Click
            Return ctl
        End Function

        ''' <summary>
        ''' The only button with a client-side confirm. It also validates classGroup, so a chosen
        ''' class is required before printing.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnAllTerminalRpt() As LinkButton
            Dim ctl As New LinkButton()
            lbtnAllTerminalRpt = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnAllTerminalRpt"
            ctl.ValidationGroup = "classGroup"
            ' Returning false from confirm cancels the postback, so nothing goes to the printer if
            ' the user presses Cancel. The "classGroup" check runs only after the user confirms.
            ctl.OnClientClick = "return confirm('This will send directly to printer.Sure you want to Print all Bills for selected class?')"
            Dim parser As IParserAccessor = ctl
            ' When a LinkButton has child controls it renders them as its content instead of Text,
            ' so this literal becomes the link text.
            parser.AddParsedSubObject(New LiteralControl("Print Bills"))
            AddHandler ctl.Click, AddressOf lbtnAllTerminalRpt_Click
            Return ctl
        End Function

        ''' <summary>
        ''' No validation group is set, so this button posts without checking any input.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLinkButton6() As LinkButton
            Dim ctl As New LinkButton()
            LinkButton6 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "LinkButton6"
            Dim parser As IParserAccessor = ctl
            ' HTML collapses the line break and spaces, so the button reads "Old Debtors".
            parser.AddParsedSubObject(New LiteralControl("Old " & vbCrLf & "                                Debtors"))
            AddHandler ctl.Click, AddressOf LinkButton6_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Statistics has no group and starts visible, so a click always reaches lbtnStats_Click.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnStats() As LinkButton
            Dim ctl As New LinkButton()
            lbtnStats = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnStats"
            ctl.Text = "Statistics"
            AddHandler ctl.Click, AddressOf lbtnStats_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Has the same visible text as ltbnStdFinStatement but its own handler and no validation
        ''' group. It starts visible, unlike the two buttons that follow it in its row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnTodayFeesDetails() As LinkButton
            Dim ctl As New LinkButton()
            lbtnTodayFeesDetails = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnTodayFeesDetails"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("Fund Details"))
            AddHandler ctl.Click, AddressOf lbtnTodayFeesDetails_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLbtntodayPmtSum() As LinkButton
            Dim ctl As New LinkButton()
            lbtntodayPmtSum = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtntodayPmtSum"
            ctl.Text = "Payment Summary"
            ' Starts hidden. A control with Visible False is not rendered, so it can be clicked
            ' only after code sets Visible to True.
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf lbtntodayPmtSum_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLbtnTodayPmtDetails() As LinkButton
            Dim ctl As New LinkButton()
            lbtnTodayPmtDetails = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnTodayPmtDetails"
            ' Hidden at start, like the Payment Summary button beside it. Code must set Visible to
            ' True before this button can be clicked.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("Other Payments"))
            AddHandler ctl.Click, AddressOf lbtnTodayPmtDetails_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLbtnItemizedFees() As LinkButton
            Dim ctl As New LinkButton()
            lbtnItemizedFees = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnItemizedFees"
            ' Also hidden at start. Of the today buttons, only Fund Details is visible on first
            ' render.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("Itemized Fees"))
            AddHandler ctl.Click, AddressOf lbtnItemizedFees_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the start date picker for the periodic reports. The display type is given as a
        ''' raw value cast to DatePickerDisplayType, and dbpTo uses the same value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDbpFrom() As BasicDatePicker
            Dim ctl As New BasicDatePicker()
            dbpFrom = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dbpFrom"
            ' dbpTo uses this same format string. Keep the two in step so both dates display the
            ' same way.
            ctl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctl.DisplayType = CType(6, DatePickerDisplayType)
            Return ctl
        End Function

        ''' <summary>
        ''' Checks only that dbpFrom has a value. It fires for buttons in the Periodic group and for
        ''' no other button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildReqDateFr() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            reqDateFr = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqDateFr"
            ctl.ControlToValidate = "dbpFrom"
            ctl.ErrorMessage = "Required"
            ' Group "Periodic" ties both date validators to the periodic report buttons. The
            ' payment type list has no validator, so its "-" choice posts an empty value.
            ctl.ValidationGroup = "Periodic"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDbpTo() As BasicDatePicker
            Dim ctl As New BasicDatePicker()
            dbpTo = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dbpTo"
            ctl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctl.DisplayType = CType(6, DatePickerDisplayType)
            Return ctl
        End Function

        ''' <summary>
        ''' The partner of reqDateFr for dbpTo, in the same Periodic group. Both must pass before a
        ''' Periodic button's click goes through.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildReqDateRo() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            reqDateRo = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqDateRo"
            ctl.ControlToValidate = "dbpTo"
            ctl.ErrorMessage = "Required"
            ctl.ValidationGroup = "Periodic"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildPaymentTypeItemNone() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds only the "-" placeholder. The payment types come from data binding and appear after
        ''' it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildPaymentTypeItems(ByVal items As ListItemCollection)
            Dim noneItem As ListItem = BuildPaymentTypeItemNone()
            items.Add(noneItem)
        End Sub

        ''' <summary>
        ''' This list raises no event of its own. Its value, possibly the empty placeholder, is read
        ''' when a Periodic button posts the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopPaymentType() As DropDownList
            Dim ctl As New DropDownList()
            dopPaymentType = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopPaymentType"
            ctl.DataTextField = "Type"
            ctl.DataValueField = "TypeID"
            ' Keeps the "-" item at the top when payment types are data-bound.
            ctl.AppendDataBoundItems = True
            BuildPaymentTypeItems(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLbtnFessDetails() As LinkButton
            Dim ctl As New LinkButton()
            lbtnFessDetails = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnFessDetails"
            ctl.ValidationGroup = "Periodic"
            ctl.Text = "Fees Details"
            ' Like the other Periodic buttons, this one starts hidden. Once it is shown, a click
            ' needs both dates filled, through reqDateFr and reqDateRo.
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf lbtnFessDetails_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Shares the Periodic group and the hidden starting state with Fees Details, so the same
        ''' two date checks apply.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnItemizedperiodic() As LinkButton
            Dim ctl As New LinkButton()
            lbtnItemizedperiodic = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnItemizedperiodic"
            ctl.ValidationGroup = "Periodic"
            ctl.Text = "Itemized Fees Payments"
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf lbtnItemizedperiodic_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Another hidden button in the Periodic group. Only code that sets Visible to True makes
        ''' it clickable.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnPmtDetails() As LinkButton
            Dim ctl As New LinkButton()
            lbtnPmtDetails = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnPmtDetails"
            ctl.ValidationGroup = "Periodic"
            ctl.Text = "Other Payments"
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf lbtnPmtDetails_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Has the same text as the hidden today Payment Summary button but its own handler, and it
        ''' needs both dates.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnPmtSum() As LinkButton
            Dim ctl As New LinkButton()
            lbtnPmtSum = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnPmtSum"
            ctl.ValidationGroup = "Periodic"
            ctl.Text = "Payment Summary"
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf lbtnPmtSum_Click
            Return ctl
        End Function

        ''' <summary>
        ''' The link text ends with a line break and spaces, which HTML collapses, so the link reads
        ''' as "Fees Expense".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnFeesExpense() As LinkButton
            Dim ctl As New LinkButton()
            lbtnFeesExpense = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnFeesExpense"
            ctl.ValidationGroup = "Periodic"
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("Fees Expense" & vbCrLf & "                                "))
            AddHandler ctl.Click, AddressOf lbtnFeesExpense_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Built like lbtnFeesExpense: hidden, in the Periodic group, with its text set as a child
        ''' literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnExpenses() As LinkButton
            Dim ctl As New LinkButton()
            lbtnExpenses = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnExpenses"
            ctl.ValidationGroup = "Periodic"
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("Expenses" & vbCrLf & "                                "))
            AddHandler ctl.Click, AddressOf lbtnExpenses_Click
            Return ctl
        End Function

        ''' <summary>
        ''' Fills the mainContent area. Each Build method is called just before its control is
        ''' added, so controls join the container in the same order they appear on the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' Children render in the order they are added. The table tags opened in this literal
            ' are closed only by the literal at the end of the method, so every control added in
            ' between sits inside this table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th>Fund: Reports</th>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"">" & vbCrLf & "                    "))
            ' Each control is added right after the literal that opens its cell, and the next
            ' literal closes that cell or starts the following label.
            Dim informLabel As Label = BuildLblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Gender:" & vbCrLf & "                    "))
            Dim genderList As DropDownList = BuildDopGender()
            parser.AddParsedSubObject(genderList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Academic year:" & vbCrLf & "                    "))
            Dim accYearList As DropDownList = BuildDopAccYear()
            parser.AddParsedSubObject(accYearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim accYearValidator As RequiredFieldValidator = BuildReqAcYear()
            parser.AddParsedSubObject(accYearValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Term:" & vbCrLf & "                    "))
            Dim termList As DropDownList = BuildDopTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim termValidator As RequiredFieldValidator = BuildReqTerm()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    Day/Boarding:" & vbCrLf & "                    "))
            Dim dayBoardingList As DropDownList = BuildDopDayBoarding()
            parser.AddParsedSubObject(dayBoardingList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "    <br />" & vbCrLf & "    "))
            Dim reportPanel As Panel = BuildPanel1()
            parser.AddParsedSubObject(reportPanel)
            ' Markup between controls comes partly from the page's string resource and partly from
            ' inline literals. Together they open and close table rows and cells around each
            ' control, so adding, removing or reordering a control here breaks the HTML unless its
            ' surrounding fragments move with it.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(151944, 458, True))
            ' Student section: the ID box and its validator, then the three stdID buttons, each in
            ' its own table cell.
            Dim studentIdBox As TextBox = BuildTxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim studentIdValidator As RequiredFieldValidator = BuildRStdID()
            parser.AddParsedSubObject(studentIdValidator)
            ' Each resource fragment is read from the string resource at an offset for a given
            ' length, and each offset equals the previous offset plus its length. For example,
            ' 151944 + 458 = 152402, the offset of this call, and 152402 + 396 = 152798, the next
            ' one; the chain runs through 155722. The fragments therefore sit back to back in the
            ' resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(152402, 396, True))
            Dim finStatementButton As LinkButton = BuildLtbnStdFinStatement()
            parser.AddParsedSubObject(finStatementButton)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                                    <td>"))
            Dim studentBillButton As LinkButton = BuildLbtnstdBill()
            parser.AddParsedSubObject(studentBillButton)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            Dim termPaymentsButton As LinkButton = BuildLbtnstdPmnts()
            parser.AddParsedSubObject(termPaymentsButton)
            ' The class section starts here: the class list with both of its validators, then the
            ' class report buttons.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(152798, 711, True))
            Dim classList As DropDownList = BuildDopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim classValidator3 As RequiredFieldValidator = BuildRequiredFieldValidator3()
            parser.AddParsedSubObject(classValidator3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim classValidator1 As RequiredFieldValidator = BuildRequiredFieldValidator1()
            parser.AddParsedSubObject(classValidator1)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(153509, 263, True))
            Dim classDebtorsButton As LinkButton = BuildLbtnClassLstrpt()
            parser.AddParsedSubObject(classDebtorsButton)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                                    <td>"))
            Dim classFullPaymentButton As LinkButton = BuildLbtnClassTermnalRpt()
            parser.AddParsedSubObject(classFullPaymentButton)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                                    <td>"))
            Dim currentBalanceButton As LinkButton = BuildLbtnCurrBal()
            parser.AddParsedSubObject(currentBalanceButton)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    </tr> " & vbCrLf & "                                    <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
            ' Print Bills starts a new row after the three class buttons, so it sits alone below
            ' them.
            Dim printBillsButton As LinkButton = BuildLbtnAllTerminalRpt()
            parser.AddParsedSubObject(printBillsButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(153772, 802, True))
            Dim oldDebtorsButton As LinkButton = BuildLinkButton6()
            parser.AddParsedSubObject(oldDebtorsButton)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(154574, 438, True))
            Dim statsButton As LinkButton = BuildLbtnStats()
            parser.AddParsedSubObject(statsButton)
            ' This fragment leads into the today section. Its first row holds Fund Details and the
            ' two hidden buttons, and Itemized Fees starts the next row.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(155012, 710, True))
            Dim todayFeesDetailsButton As LinkButton = BuildLbtnTodayFeesDetails()
            parser.AddParsedSubObject(todayFeesDetailsButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
            Dim todayPaymentSummaryButton As LinkButton = BuildLbtntodayPmtSum()
            parser.AddParsedSubObject(todayPaymentSummaryButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                                "))
            Dim todayPaymentDetailsButton As LinkButton = BuildLbtnTodayPmtDetails()
            parser.AddParsedSubObject(todayPaymentDetailsButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
            Dim itemizedFeesButton As LinkButton = BuildLbtnItemizedFees()
            parser.AddParsedSubObject(itemizedFeesButton)
            ' This fragment leads into the periodic section: the From picker, then the To and
            ' Payment Type rows, then the hidden Periodic buttons, two per row.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(155722, 755, True))
            Dim fromPicker As BasicDatePicker = BuildDbpFrom()
            parser.AddParsedSubObject(fromPicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim fromValidator As RequiredFieldValidator = BuildReqDateFr()
            parser.AddParsedSubObject(fromValidator)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 152px"">To:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
            Dim toPicker As BasicDatePicker = BuildDbpTo()
            parser.AddParsedSubObject(toPicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim toValidator As RequiredFieldValidator = BuildReqDateRo()
            parser.AddParsedSubObject(toValidator)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 152px"">Payment Type:</td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
            Dim paymentTypeList As DropDownList = BuildDopPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>                        " & vbCrLf & "                            <td style=""width: 152px"">" & vbCrLf & "                                "))
            Dim feesDetailsButton As LinkButton = BuildLbtnFessDetails()
            parser.AddParsedSubObject(feesDetailsButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
            Dim itemizedPeriodicButton As LinkButton = BuildLbtnItemizedperiodic()
            parser.AddParsedSubObject(itemizedPeriodicButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td style=""width: 152px"">" & vbCrLf & "                                "))
            Dim paymentDetailsButton As LinkButton = BuildLbtnPmtDetails()
            parser.AddParsedSubObject(paymentDetailsButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td colspan=""2"">" & vbCrLf & "                                "))
            Dim paymentSummaryButton As LinkButton = BuildLbtnPmtSum()
            parser.AddParsedSubObject(paymentSummaryButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>"))
            Dim feesExpenseButton As LinkButton = BuildLbtnFeesExpense()
            parser.AddParsedSubObject(feesExpenseButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>"))
            Dim expensesButton As LinkButton = BuildLbtnExpenses()
            parser.AddParsedSubObject(expensesButton)
            ' This final literal must close every tag still open from the resource fragments and
            ' the inline literals. Adding a section means changing this closing markup to match.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </tbody>" & vbCrLf & "                 </table>                     " & vbCrLf & "             </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal pageControl As myfund_reports_default_aspx)
            ' The master page must be set before content templates are added. "headContent" and
            ' "mainContent" must match ContentPlaceHolder IDs in iFund.master, or the page raises
            ' an error on load.
            pageControl.MasterPageFile = "~/myFund/iFund.master"
            pageControl.Title = "Untitled Page"
            ' Culture is set before any control is built, so controls created afterwards format
            ' with it.
            Me.InitializeCulture()
            ' The BuildTemplateMethod delegates run when the master instantiates each content
            ' area, not at this point.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = pageControl
            ' Whitespace outside the Content areas becomes plain literal children of the page
            ' itself.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs while the page is constructed, before its Init event, and builds the whole control
        ''' tree anew for each request.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first, before the resource pointer and the control tree.
            MyBase.FrameworkInitialize()
            ' The string resource pointer must be set before BuildControlTree runs, because the
            ' resource-based literal controls in the main content read their markup from it.
            MyBase.SetStringResourcePointer(pageStringResource, 0)
            BuildControlTree(Me)
            ' Registers the shared dependency list from the constructor on this request's page,
            ' after the control tree exists.
            MyBase.AddWrappedFileDependencies(pageFileDependencies)
            ' Turns on request validation for this request, so form, query string and cookie
            ' values that look like markup raise an error when they are first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Constant for this page type; the framework uses it to tie view state to this page.
            Return 1238486742
        End Function

        ''' <summary>
        ''' The IHttpHandler entry point. It passes the request straight to the base Page pipeline,
        ''' which calls FrameworkInitialize and then raises the page events.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

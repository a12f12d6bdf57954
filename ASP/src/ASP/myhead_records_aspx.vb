' Builds the ~/myHead/Records.aspx report page on top of myHead_Records. FrameworkInitialize sets
' the resource pointer, sets the master page and registers two content templates, then attaches
' file dependencies and turns on request validation. When the master instantiates "mainContent",
' BuildMainContent writes the page in render order. It interleaves HTML literals and resource
' slices with controls, each made by a Build method that stores the control in an inherited field,
' sets its properties and wires its handler. Validation groups split the buttons into student,
' class and teacher sections, and the school-wide buttons carry no group. Most lists start with
' one fixed item whose value is empty, and data binding may add rows after it.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class for ~/myHead/Records.aspx. The fields assigned here (lblinform, dopGender and the
    ''' rest) and the click and selection handlers wired here are not declared in this class, so
    ''' they come from myHead_Records. Renaming one there breaks the matching Build method.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myhead_records_aspx
        Inherits myHead_Records

        ''' <summary>
        ''' Shared across instances. The first instance in the application domain reads the string
        ''' resource and builds the dependency list, and every later request reuses them.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' This stays Nothing until the first constructor runs. Each FrameworkInitialize passes it
        ''' to SetStringResourcePointer.
        ''' </summary>
        Private Shared stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths, built once and attached to every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared fileDependencies As Object

        ''' <summary>
        ''' A new instance is made for each request this page handles, so everything outside the
        ''' shared block runs per request.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is set before anything else, so paths and template lookups resolve against the
            ' ~/myHead/ folder.
            MyBase.AppRelativeVirtualPath = "~/myHead/Records.aspx"
            If Not initialized Then
                ' Holds the text that CreateResourceBasedLiteralControl slices in
                ' BuildMainContent. FrameworkInitialize hands it to the base class before the tree
                ' is built.
                stringResource = Nothing
                ' An upper bound of 3 gives four entries. Adding a file means raising the bound as
                ' well as adding a line.
                Dim dependencies(3) As String
                ' The list covers the page, its master page and the code files of both, so the
                ' framework knows every source the page depends on.
                dependencies(0) = "~/myHead/Records.aspx"
                dependencies(1) = "~/myHead/iHead.master"
                dependencies(2) = "~/myHead/iHead.master.vb"
                dependencies(3) = "~/myHead/Records.aspx.vb"
                ' GetWrappedFileDependencies converts the path array into the object that
                ' AddWrappedFileDependencies takes later.
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' This is set last, only after both shared fields hold their values.
                initialized = True
            End If
            ' The value is in seconds, about 347 days (30,000,000 / 86,400). ASP.NET applies
            ' ScriptTimeout only when debug compilation is off. This line sits outside the If, so
            ' it runs for every instance, not just the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Fills the "headContent" placeholder. BuildControlTree registers it as a template
        ''' delegate, and it runs only when the master instantiates that placeholder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildHeadContent(container As Control)
            Dim parser As IParserAccessor = container
            ' The src is relative to the page URL, so from ~/myHead/ it resolves to
            ' ~/Scripts/Scripts.js. It is plain text that is not rewritten, so moving the page to
            ' another folder changes what it loads.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <script src=""../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates the heading label shown in the top row of the options table.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLblinform() As Label
            Dim ctrl As Label = New Label()
            ' Every Build method stores the new control in the inherited field first, so the base
            ' class and the handlers see this same instance.
            lblinform = ctrl
            ' Makes this page the control's template control, so anything the control resolves
            ' relative to its template, such as URLs, uses the page's folder.
            ctrl.TemplateControl = Me
            ' The skin is applied before ID and the other properties are set, so the values set
            ' explicitly below override the stylesheet theme.
            ctrl.ApplyStyleSheetSkin(Me)
            ' IDs set here are the names that validators give in ControlToValidate. Renaming a
            ' control means updating every validator that points at it.
            ctrl.ID = "lblinform"
            ctrl.Text = "General Options (Select where applicable)"
            Return ctrl
        End Function

        ''' <summary>
        ''' Each call returns a new item, so no ListItem object is shared between lists or between
        ''' requests.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildGenderBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Text and Value are the same, so a handler that reads SelectedValue gets exactly the word
        ''' the user saw.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildGenderMaleItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        ''' <summary>
        ''' Same pattern as the male item. The value posted is the literal "Female".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildGenderFemaleItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        ''' <summary>
        ''' Items are added in display order. No item is marked selected, so on a first request the
        ''' list shows "-" at index 0.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildGenderItems(items As ListItemCollection)
            ' Values equal the shown text, so the posted value is "Male", "Female" or an empty
            ' string. No validator points at this list, so the blank choice can be submitted.
            Dim blankItem As ListItem = BuildGenderBlankItem()
            items.Add(blankItem)
            Dim maleItem As ListItem = BuildGenderMaleItem()
            items.Add(maleItem)
            Dim femaleItem As ListItem = BuildGenderFemaleItem()
            items.Add(femaleItem)
        End Sub

        ''' <summary>
        ''' A fixed list with no data fields, no AutoPostBack and no handler. Its value is read only
        ''' when some other control posts the form.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopGender() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopGender = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopGender"
            ' Items go straight into the list's own collection, after the ID and skin are set.
            BuildGenderItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' The empty Value is what a RequiredFieldValidator with its default empty InitialValue
        ''' reads as nothing chosen. That is how RequiredFieldValidator4 detects a missing year.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildAccYearBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds only the one fixed item. Any further years come from data binding, which
        ''' BuildDopAccYear sets up to append after it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildAccYearItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildAccYearBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the academic year list. Its blank item comes first, bound year rows follow, and a
        ''' change posts back immediately.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopAccYear() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopAccYear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopAccYear"
            ' Keeps the "-" item from BuildAccYearItems when the list is bound. Without it,
            ' DataBind clears the list, the blank choice is lost, and RequiredFieldValidator4
            ' never sees an empty value.
            ctrl.AppendDataBoundItems = True
            ' Bound rows must supply AcademicYear and YearID. DataBind throws if either field is
            ' missing.
            ctrl.DataTextField = "AcademicYear"
            ' SelectedValue returns the YearID, not the shown text. For example, a row with YearID
            ' 7 shows its AcademicYear text but posts 7.
            ctrl.DataValueField = "YearID"
            ' Rendered as an inline width of 100 pixels on the select element.
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            ' A change posts back at once and raises dopAccYear_SelectedIndexChanged. A
            ' DropDownList does not cause validation by default, so the "stdID" checks do not run
            ' on this postback.
            ctrl.AutoPostBack = True
            ' The blank item is added now, before any binding. Because bound rows are appended,
            ' "-" stays at index 0 after DataBind.
            BuildAccYearItems(ctrl.Items)
            ' The handler is inherited. On a postback that this list causes, it runs after
            ' Page_Load, during control event handling.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopAccYear_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the check that a year is chosen. BuildMainContent places it right after
        ''' dopAccYear, so its star shows beside the list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' In group "stdID". The year must be chosen before any student report button posts
            ' back.
            ctrl.ControlToValidate = "dopAccYear"
            ' The literal "*" below is shown in place when the check fails. ErrorMessage is the
            ' text that a ValidationSummary for this group would list.
            ctrl.ErrorMessage = "Student ID Require"
            ' When the check fails in the browser, focus moves to dopAccYear.
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctrl
            ' A literal child of a validator becomes its Text, so "*" is what appears next to the
            ' list on failure.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Has the same shape as the year list's blank item: "-" with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildTermBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds the single fixed "-" item. Whether it survives binding depends on
        ''' AppendDataBoundItems in BuildDopTerm.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildTermItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildTermBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the term list. It has no AutoPostBack and no handler, so its value is read only
        ''' when a student report button posts.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopTerm() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopTerm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopTerm"
            ' Unlike dopAccYear, AppendDataBoundItems is not set here. Binding this list replaces
            ' the "-" item with the bound rows.
            ctrl.DataTextField = "TermName"
            ' SelectedValue returns a TermID once the list is bound.
            ctrl.DataValueField = "TermID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            ' The data field settings above take effect only when DataBind runs. Until then the
            ' list holds just this "-" item.
            BuildTermItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the term check. It sits right after dopTerm in the markup, like the year check
        ''' after dopAccYear.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ' Same "stdID" group as the year and the student ID, so student reports need all
            ' three.
            ctrl.ControlToValidate = "dopTerm"
            ctrl.ErrorMessage = "Student ID Require"
            ' On failure in the browser, focus moves to dopTerm.
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctrl
            ' As with the other validators, this literal becomes the "*" Text shown beside the
            ' list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Its empty value posts as an empty string when left selected.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDayBoardingBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDayItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Day"
            item.Value = "Day"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBoardingItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "Boarding"
            item.Value = "Boarding"
            Return item
        End Function

        ''' <summary>
        ''' Three fixed items in display order, with "-" first and therefore selected by default on
        ''' a first request.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildDayBoardingItems(items As ListItemCollection)
            ' Values are the literal texts "Day" and "Boarding", not IDs. The blank item posts an
            ' empty string and has no validator.
            Dim blankItem As ListItem = BuildDayBoardingBlankItem()
            items.Add(blankItem)
            Dim dayItem As ListItem = BuildDayItem()
            items.Add(dayItem)
            Dim boardingItem As ListItem = BuildBoardingItem()
            items.Add(boardingItem)
        End Sub

        ''' <summary>
        ''' A fixed list with no binding, postback or handler, read only when another control posts.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopDayBoarding() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopDayBoarding = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopDayBoarding"
            BuildDayBoardingItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates an empty panel. It renders as a div 700 pixels wide, and nothing in this class
        ''' adds children to it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildPanel1() As Panel
            Dim ctrl As Panel = New Panel()
            Panel1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Panel1"
            ctrl.Width = New Unit(700.0, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Free-text box for the student ID. Only rStdID checks it, and only that it is not blank.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildTxtStudentID() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the student ID check. Together with the year and term checks, it makes up the
        ''' whole "stdID" group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRStdID() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            rStdID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rStdID"
            ' rStdID, RequiredFieldValidator4 and RequiredFieldValidator5 all use "stdID". Every
            ' student report button below posts with that group, so each one needs an ID, a year
            ' and a term.
            ctrl.ControlToValidate = "txtStudentID"
            ' This text would be listed by a ValidationSummary for "stdID". The "*" child is shown
            ' in place.
            ctrl.ErrorMessage = "Student ID Require"
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctrl
            ' This literal becomes the validator's "*" Text, shown beside the text box when it is
            ' empty.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Demography link for one student. It is the first of six buttons that all post
        ''' with group "stdID".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLtbnStdReport() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            ltbnStdReport = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ltbnStdReport"
            ctrl.Text = "Demography"
            ' Group "stdID": the postback is blocked in the browser and on the server until the
            ' student ID, year and term are filled.
            ctrl.ValidationGroup = "stdID"
            ' Click is raised after Page.Validate("stdID") has run on the server, so the handler
            ' can read Page.IsValid.
            AddHandler ctrl.Click, AddressOf ltbnStdReport_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Terminal Report link for the chosen student, gated by the same three "stdID"
        ''' checks as Demography.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnstdTerminalRpt() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnstdTerminalRpt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnstdTerminalRpt"
            ctrl.Text = "Terminal Report"
            ctrl.ValidationGroup = "stdID"
            ' This wires the inherited handler. Renaming lbtnstdTerminalRpt_Click in the base
            ' class breaks this line.
            AddHandler ctrl.Click, AddressOf lbtnstdTerminalRpt_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Academic Report link, the third in the student row, with the same "stdID"
        ''' gating.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnstdAcaRpt() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnstdAcaRpt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnstdAcaRpt"
            ctrl.Text = "Academic Report"
            ctrl.ValidationGroup = "stdID"
            AddHandler ctrl.Click, AddressOf lbtnstdAcaRpt_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Status History link, which starts the second row of student buttons.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnstdStatusHis() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnstdStatusHis = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnstdStatusHis"
            ctrl.Text = "Status History"
            ctrl.ValidationGroup = "stdID"
            AddHandler ctrl.Click, AddressOf lbtnstdStatusHis_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the student Assessment link. Its ID keeps the spelling lbtnStdAsessment, and the
        ''' handler name matches it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnStdAsessment() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnStdAsessment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnStdAsessment"
            ctrl.Text = "Assessment"
            ctrl.ValidationGroup = "stdID"
            AddHandler ctrl.Click, AddressOf lbtnStdAsessment_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Classes History link, the last student button before the class section.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnStdClassHistory() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnStdClassHistory = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnStdClassHistory"
            ctrl.Text = "Classes History"
            ctrl.ValidationGroup = "stdID"
            AddHandler ctrl.Click, AddressOf lbtnStdClassHistory_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The class list's blank item reads "-Choose-" instead of "-", but it still has an empty
        ''' value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildClassBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildClassItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildClassBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the class list. Bound rows must supply ClassName and ClassID, so SelectedValue is
        ''' a ClassID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopClass() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ' Keeps "-Choose-" at the top after binding, so the empty value stays available for
            ' the class validators.
            ctrl.AppendDataBoundItems = True
            ' "-Choose-" is added before binding, and AppendDataBoundItems keeps it at index 0.
            BuildClassItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the first of two checks on dopClass. This one is in group "stdID_2", so it runs
        ''' only when something validates that group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "dopClass"
            ' ErrorMessage is for a ValidationSummary. The "*" literal below is what shows in
            ' place.
            ctrl.ErrorMessage = "Class Required"
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "stdID_2"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the second check on dopClass. Two validators can watch one list because each runs
        ''' only for its own group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator6() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator6 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator6"
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Class Required"
            ctrl.SetFocusOnError = True
            ' Only the class buttons that name "classGroup" (terminal reports, positions,
            ' assessment) require a class. Class List sets no group, so it posts back without this
            ' check.
            ctrl.ValidationGroup = "classGroup"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Class List link. With no ValidationGroup, it validates only validators that
        ''' also have none, and every validator in this class names a group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnClassLstrpt() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnClassLstrpt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnClassLstrpt"
            ctrl.Text = "Class List"
            ' The handler runs whether or not a class is chosen, so it receives the empty value
            ' when "-Choose-" is selected.
            AddHandler ctrl.Click, AddressOf lbtnClassLstrpt_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the link that prints terminal reports for the whole chosen class. It asks for
        ''' confirmation in the browser first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnClassTermnalRpt() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnClassTermnalRpt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnClassTermnalRpt"
            ctrl.Text = "Print Terminal Reports"
            ' The "classGroup" group means RequiredFieldValidator6 must pass, so a class must be
            ' chosen.
            ctrl.ValidationGroup = "classGroup"
            ' If confirm returns false, the click is cancelled and no postback happens. The
            ' "classGroup" check runs only after the user accepts the dialog.
            ctrl.OnClientClick = "return confirm('This will send directly to printer.Sure you want to Print all Terminal Reports for selected class?') "
            ' The server-side handler runs only if the browser confirmation was accepted and the
            ' postback was sent.
            AddHandler ctrl.Click, AddressOf lbtnClassTermnalRpt_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the class Positions link, gated by the "classGroup" class check.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnClassPositionsRpt() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnClassPositionsRpt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnClassPositionsRpt"
            ctrl.Text = "Positions"
            ctrl.ValidationGroup = "classGroup"
            AddHandler ctrl.Click, AddressOf lbtnClassPositionsRpt_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the class Assessment link, also gated by "classGroup".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnClassAssessment() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnClassAssessment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnClassAssessment"
            ctrl.Text = "Assessment"
            ctrl.ValidationGroup = "classGroup"
            AddHandler ctrl.Click, AddressOf lbtnClassAssessment_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLinkButton1() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            LinkButton1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinkButton1"
            ctrl.Text = ""
            ctrl.ValidationGroup = "classGroup"
            Return ctrl
        End Function

        ''' <summary>
        ''' The teacher list's blank item: "-Choose-" with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildTeacherBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildTeacherItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildTeacherBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the teacher list. Its blank item stays first after binding, and a change posts
        ''' back immediately.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopTeacher() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopTeacher = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopTeacher"
            ' Keeps "-Choose-" at index 0 after DataBind, so RequiredFieldValidator2 can still see
            ' the empty value.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "TeacherName"
            ' SelectedValue returns a TeacherID once rows are bound.
            ctrl.DataValueField = "TeacherID"
            ctrl.Width = New Unit(200.0, UnitType.Pixel)
            ' Like dopAccYear, a change posts back at once and raises
            ' dopTeacher_SelectedIndexChanged without running any validator.
            ctrl.AutoPostBack = True
            BuildTeacherItems(ctrl.Items)
            ' The inherited handler runs after Page_Load on the postback that this list causes.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopTeacher_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the check that a teacher is chosen. It sits right after dopTeacher in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "dopTeacher"
            ' This message is for a summary of "TeacherGroup". The "*" literal below shows in
            ' place.
            ctrl.ErrorMessage = "Teacher Required"
            ctrl.SetFocusOnError = True
            ' Only lbtnTeacherDemo uses "TeacherGroup". Subjects and Class set no group, so they
            ' post back even when no teacher is chosen.
            ctrl.ValidationGroup = "TeacherGroup"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the teacher Demography link. It is the only button in "TeacherGroup", so it alone
        ''' needs a teacher chosen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnTeacherDemo() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnTeacherDemo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnTeacherDemo"
            ctrl.Text = "Demography"
            ctrl.ValidationGroup = "TeacherGroup"
            AddHandler ctrl.Click, AddressOf lbtnTeacherDemo_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Subjects link. With no group it validates nothing, and the handler runs even
        ''' when "-Choose-" is selected.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnTeacherSubjects() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnTeacherSubjects = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnTeacherSubjects"
            ctrl.Text = "Subjects"
            AddHandler ctrl.Click, AddressOf lbtnTeacherSubjects_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the teacher Class link. Like Subjects, it posts without any validation check.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnTeacherClass() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnTeacherClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnTeacherClass"
            ctrl.Text = "Class"
            AddHandler ctrl.Click, AddressOf lbtnTeacherClass_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The subject list's blank item, whose empty value RequiredFieldValidator3 detects until
        ''' binding replaces it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildTeacherSubjectBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildTeacherSubjectItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildTeacherSubjectBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the subject list. It has no AutoPostBack and no handler, so its value is read
        ''' only when a button posts.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopTeacherSubject() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopTeacherSubject = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopTeacherSubject"
            ' AppendDataBoundItems is not set, so binding replaces the "-Choose-" item.
            ctrl.DataTextField = "SubjectName"
            ' SelectedValue returns a SubjectID once rows are bound.
            ctrl.DataValueField = "SubjectID"
            ctrl.Width = New Unit(150.0, UnitType.Pixel)
            BuildTeacherSubjectItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the subject check, placed right after dopTeacherSubject in the markup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "dopTeacherSubject"
            ctrl.ErrorMessage = "Class Required"
            ' On failure in the browser, focus moves to dopTeacherSubject.
            ctrl.SetFocusOnError = True
            ' Group "TeacherClassGrp" ties this check to lbtnTeacherAssessment alone. Assessment
            ' needs a subject but not the teacher check in "TeacherGroup".
            ctrl.ValidationGroup = "TeacherClassGrp"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the teacher Assessment link. It posts with "TeacherClassGrp", so only the subject
        ''' check gates it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnTeacherAssessment() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnTeacherAssessment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnTeacherAssessment"
            ctrl.Text = "Assessment"
            ctrl.ValidationGroup = "TeacherClassGrp"
            AddHandler ctrl.Click, AddressOf lbtnTeacherAssessment_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the first of the school-wide buttons. This group of buttons comes after the fifth
        ''' resource slice in BuildMainContent.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchAdmisionList() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchAdmisionList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchAdmisionList"
            ctrl.Text = "Admission List"
            ' The school-wide buttons set no ValidationGroup, so none of the student, class or
            ' teacher validators above block them.
            AddHandler ctrl.Click, AddressOf lbtnSchAdmisionList_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Class Lists link for the whole school. It has no group and no validation
        ''' gate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchClassList() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchClassList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchClassList"
            ctrl.Text = "Class Lists"
            AddHandler ctrl.Click, AddressOf lbtnSchClassList_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLinkButton14() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            LinkButton14 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinkButton14"
            ctrl.Text = "Terminal Reports"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Current Students link. It sits alone in its row, followed by two empty cells.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchCurrentStudents() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchCurrentStudents = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchCurrentStudents"
            ctrl.Text = "Current Students"
            AddHandler ctrl.Click, AddressOf lbtnSchCurrentStudents_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The status list's blank item. Its empty value is what the handler sees when nothing is
        ''' chosen.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildSchStatusBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSchStatusItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildSchStatusBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the status list. It is read only when its View link posts, because it has no
        ''' AutoPostBack.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopSchStatus() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchStatus"
            ' Bound rows must supply StatusName and StatusID. The blank "-Choose-" item stays
            ' first after binding.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "StatusName"
            ' SelectedValue returns a StatusID.
            ctrl.DataValueField = "StatusID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildSchStatusItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the status list. No validator guards it, so it also posts with
        ''' "-Choose-" selected.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchStatus() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchStatus = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchStatus"
            ctrl.Text = "View"
            AddHandler ctrl.Click, AddressOf lbtnSchStatus_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The level list's blank item, with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildSchLevelBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSchLevelItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildSchLevelBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the level list. Bound rows must supply Description and CategoryID, and the blank
        ''' item stays first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopSchLevel() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchLevel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchLevel"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "Description"
            ctrl.DataValueField = "CategoryID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildSchLevelItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the level list. This button has no ValidationGroup.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnschLevel() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnschLevel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnschLevel"
            ctrl.Text = "View"
            AddHandler ctrl.Click, AddressOf lbtnschLevel_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The program list's blank item, with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildSchProgramBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSchProgramItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildSchProgramBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the program list. Bound rows must supply ProgramName and ProgramID, appended
        ''' after "-Choose-".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopSchProgram() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchProgram = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchProgram"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ProgramName"
            ctrl.DataValueField = "ProgramID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildSchProgramItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the program list. It posts with no validation gate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchProgram() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchProgram = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchProgram"
            ctrl.Text = "View"
            AddHandler ctrl.Click, AddressOf lbtnSchProgram_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The house list's blank item, with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildSchHouseBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSchHouseItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildSchHouseBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the house list. The shown text comes from Dormitory and the posted value from
        ''' DormID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopSchHouse() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchHouse = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchHouse"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "Dormitory"
            ctrl.DataValueField = "DormID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildSchHouseItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the house list. It posts with no validation gate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchHouse() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchHouse = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchHouse"
            ctrl.Text = "View"
            AddHandler ctrl.Click, AddressOf lbtnSchHouse_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The scholarship list's blank item, with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildSchScholarshipBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSchScholarshipItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildSchScholarshipBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the scholarship list. Bound rows must supply Name and ScholarshipID.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopSchScholarship() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchScholarship = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchScholarship"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "Name"
            ctrl.DataValueField = "ScholarshipID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildSchScholarshipItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the scholarship list. The misspelled ID and the handler name
        ''' match each other and must stay paired.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchScholraship() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchScholraship = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchScholraship"
            ctrl.Text = "View"
            AddHandler ctrl.Click, AddressOf lbtnSchScholraship_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The denomination list's blank item. Its empty value cannot collide with a bound value
        ''' unless a row's Denom is itself empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildSchDenomBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSchDenomItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildSchDenomBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the denomination list. Bound rows must supply a Denom field, which is used for
        ''' both text and value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopSchDenom() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchDenom = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchDenom"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "Denom"
            ' Text and value both come from Denom, so the posted value is the denomination text
            ' itself, not an ID.
            ctrl.DataValueField = "Denom"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildSchDenomItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the denomination list. It posts with no validation gate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLbtnSchDenom() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            lbtnSchDenom = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnSchDenom"
            ctrl.Text = "View"
            AddHandler ctrl.Click, AddressOf lbtnSchDenom_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' The level-positions list's blank item, with an empty value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLevelPosBlankItem() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildLevelPosItems(items As ListItemCollection)
            Dim blankItem As ListItem = BuildLevelPosBlankItem()
            items.Add(blankItem)
        End Sub

        ''' <summary>
        ''' Builds the level-positions list. It is filled from the same kind of rows as dopSchLevel,
        ''' with the blank item kept first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildDopLevelPos() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopLevelPos = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopLevelPos"
            ctrl.AppendDataBoundItems = True
            ' Binds the same Description and CategoryID fields as dopSchLevel, so both lists take
            ' rows of the same shape.
            ctrl.DataTextField = "Description"
            ctrl.DataValueField = "CategoryID"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            BuildLevelPosItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the View link for the level-positions list. It posts with no validation gate.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function BuildLinkButton2() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            LinkButton2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LinkButton2"
            ctrl.Text = "View"
            ' The control ID is LinkButton2, but the handler is lbtnLevelPos_Click. Renaming
            ' either one must keep this wiring.
            AddHandler ctrl.Click, AddressOf lbtnLevelPos_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(container As Control)
            Dim parser As IParserAccessor = container
            ' Opens the options table and its header row. Later literals close these tags, so the
            ' literal strings must be edited as a set to keep the markup balanced.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th> Records: Reports</th></tr>" & vbCrLf & "             <tr><td align=""center"">"))
            ' Each control is built just before it is added, so the inherited fields are set in
            ' the same order the controls appear on the page.
            Dim lblinformCtrl As Label = BuildLblinform()
            parser.AddParsedSubObject(lblinformCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            " & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Gender:"))
            Dim dopGenderCtrl As DropDownList = BuildDopGender()
            parser.AddParsedSubObject(dopGenderCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Academic year:"))
            Dim dopAccYearCtrl As DropDownList = BuildDopAccYear()
            parser.AddParsedSubObject(dopAccYearCtrl)
            ' Each validator is added right after the list it checks, which is why its star
            ' renders beside that list.
            Dim validator4Ctrl As RequiredFieldValidator = BuildRequiredFieldValidator4()
            parser.AddParsedSubObject(validator4Ctrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             Term:"))
            Dim dopTermCtrl As DropDownList = BuildDopTerm()
            parser.AddParsedSubObject(dopTermCtrl)
            Dim validator5Ctrl As RequiredFieldValidator = BuildRequiredFieldValidator5()
            parser.AddParsedSubObject(validator5Ctrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Day/Boarding:"))
            Dim dopDayBoardingCtrl As DropDownList = BuildDopDayBoarding()
            parser.AddParsedSubObject(dopDayBoardingCtrl)
            ' Closes the general-options table. Everything after this belongs to the student,
            ' class, teacher and school sections.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>         " & vbCrLf & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "                                                        " & vbCrLf & "    <br />" & vbCrLf & "    "))
            Dim panel1Ctrl As Panel = BuildPanel1()
            ' Panel1 is added as a sibling, not a parent. The slices and controls that follow go
            ' into the same container after it.
            parser.AddParsedSubObject(panel1Ctrl)
            ' The arguments are an offset and a length into the string resource. The ranges sit
            ' back to back: 79186 + 365 = 79551, where the next one starts, then 79551 + 281 =
            ' 79832, 79832 + 503 = 80335, 80335 + 602 = 80937 and 80937 + 562 = 81499. Every pair
            ' must stay in step with the resource text.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(79186, 365, True))
            Dim txtStudentIDCtrl As TextBox = BuildTxtStudentID()
            ' The student ID box sits inside the markup from the first slice, with rStdID right
            ' after it.
            parser.AddParsedSubObject(txtStudentIDCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim rStdIDCtrl As RequiredFieldValidator = BuildRStdID()
            parser.AddParsedSubObject(rStdIDCtrl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(79551, 281, True))
            Dim ltbnStdReportCtrl As LinkButton = BuildLtbnStdReport()
            parser.AddParsedSubObject(ltbnStdReportCtrl)
            ' Each literal like this closes one table cell and opens the next, so each button gets
            ' a cell of its own.
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim lbtnstdTerminalRptCtrl As LinkButton = BuildLbtnstdTerminalRpt()
            parser.AddParsedSubObject(lbtnstdTerminalRptCtrl)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim lbtnstdAcaRptCtrl As LinkButton = BuildLbtnstdAcaRpt()
            parser.AddParsedSubObject(lbtnstdAcaRptCtrl)
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>" & vbCrLf & "                            "))
            Dim lbtnstdStatusHisCtrl As LinkButton = BuildLbtnstdStatusHis()
            parser.AddParsedSubObject(lbtnstdStatusHisCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>  " & vbCrLf & "                            "))
            Dim lbtnStdAsessmentCtrl As LinkButton = BuildLbtnStdAsessment()
            parser.AddParsedSubObject(lbtnStdAsessmentCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim lbtnStdClassHistoryCtrl As LinkButton = BuildLbtnStdClassHistory()
            parser.AddParsedSubObject(lbtnStdClassHistoryCtrl)
            ' Ends the student buttons and opens the class section, where dopClass and its two
            ' validators follow.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(79832, 503, True))
            Dim dopClassCtrl As DropDownList = BuildDopClass()
            parser.AddParsedSubObject(dopClassCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validator1Ctrl As RequiredFieldValidator = BuildRequiredFieldValidator1()
            parser.AddParsedSubObject(validator1Ctrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validator6Ctrl As RequiredFieldValidator = BuildRequiredFieldValidator6()
            parser.AddParsedSubObject(validator6Ctrl)
            ' Opens a nested table for the class buttons. The literals after each button fill in
            ' its cells.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    <table>" & vbCrLf & "                    <tr><td>" & vbCrLf & "                        "))
            Dim lbtnClassLstrptCtrl As LinkButton = BuildLbtnClassLstrpt()
            parser.AddParsedSubObject(lbtnClassLstrptCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim lbtnClassTermnalRptCtrl As LinkButton = BuildLbtnClassTermnalRpt()
            parser.AddParsedSubObject(lbtnClassTermnalRptCtrl)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim lbtnClassPositionsRptCtrl As LinkButton = BuildLbtnClassPositionsRpt()
            parser.AddParsedSubObject(lbtnClassPositionsRptCtrl)
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>" & vbCrLf & "                            "))
            Dim lbtnClassAssessmentCtrl As LinkButton = BuildLbtnClassAssessment()
            parser.AddParsedSubObject(lbtnClassAssessmentCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td> <td>"))
            Dim linkButton1Ctrl As LinkButton = BuildLinkButton1()
            parser.AddParsedSubObject(linkButton1Ctrl)
            ' Opens the teacher section, where dopTeacher and RequiredFieldValidator2 come next.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(80335, 602, True))
            Dim dopTeacherCtrl As DropDownList = BuildDopTeacher()
            parser.AddParsedSubObject(dopTeacherCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validator2Ctrl As RequiredFieldValidator = BuildRequiredFieldValidator2()
            parser.AddParsedSubObject(validator2Ctrl)
            ' Opens a nested table for the teacher buttons, laid out like the class section.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    <table>" & vbCrLf & "                    <tr><td>" & vbCrLf & "                        "))
            Dim lbtnTeacherDemoCtrl As LinkButton = BuildLbtnTeacherDemo()
            parser.AddParsedSubObject(lbtnTeacherDemoCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim lbtnTeacherSubjectsCtrl As LinkButton = BuildLbtnTeacherSubjects()
            parser.AddParsedSubObject(lbtnTeacherSubjectsCtrl)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim lbtnTeacherClassCtrl As LinkButton = BuildLbtnTeacherClass()
            parser.AddParsedSubObject(lbtnTeacherClassCtrl)
            ' Starts a full-width row of three columns for the subject list, its check and the
            ' Assessment link.
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td colspan=""3"">Subject:"))
            Dim dopTeacherSubjectCtrl As DropDownList = BuildDopTeacherSubject()
            parser.AddParsedSubObject(dopTeacherSubjectCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validator3Ctrl As RequiredFieldValidator = BuildRequiredFieldValidator3()
            parser.AddParsedSubObject(validator3Ctrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim lbtnTeacherAssessmentCtrl As LinkButton = BuildLbtnTeacherAssessment()
            parser.AddParsedSubObject(lbtnTeacherAssessmentCtrl)
            ' Begins the school-wide section. Its buttons and list rows carry no validation group.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(80937, 562, True))
            Dim lbtnSchAdmisionListCtrl As LinkButton = BuildLbtnSchAdmisionList()
            parser.AddParsedSubObject(lbtnSchAdmisionListCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim lbtnSchClassListCtrl As LinkButton = BuildLbtnSchClassList()
            parser.AddParsedSubObject(lbtnSchClassListCtrl)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim linkButton14Ctrl As LinkButton = BuildLinkButton14()
            parser.AddParsedSubObject(linkButton14Ctrl)
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>"))
            Dim lbtnSchCurrentStudentsCtrl As LinkButton = BuildLbtnSchCurrentStudents()
            parser.AddParsedSubObject(lbtnSchCurrentStudentsCtrl)
            ' Adds two empty cells after Current Students, then starts the rows that pair a list
            ' with its View link.
            parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & "                        <td></td>" & vbCrLf & "                        <td></td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>Status:</td>" & vbCrLf & "                            <td>"))
            Dim dopSchStatusCtrl As DropDownList = BuildDopSchStatus()
            parser.AddParsedSubObject(dopSchStatusCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim lbtnSchStatusCtrl As LinkButton = BuildLbtnSchStatus()
            parser.AddParsedSubObject(lbtnSchStatusCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>Level:</td>" & vbCrLf & "                            <td>"))
            Dim dopSchLevelCtrl As DropDownList = BuildDopSchLevel()
            parser.AddParsedSubObject(dopSchLevelCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim lbtnschLevelCtrl As LinkButton = BuildLbtnschLevel()
            parser.AddParsedSubObject(lbtnschLevelCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>Program:</td> " & vbCrLf & "                            <td>"))
            Dim dopSchProgramCtrl As DropDownList = BuildDopSchProgram()
            parser.AddParsedSubObject(dopSchProgramCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim lbtnSchProgramCtrl As LinkButton = BuildLbtnSchProgram()
            parser.AddParsedSubObject(lbtnSchProgramCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>House:</td>" & vbCrLf & "                            <td>"))
            Dim dopSchHouseCtrl As DropDownList = BuildDopSchHouse()
            parser.AddParsedSubObject(dopSchHouseCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim lbtnSchHouseCtrl As LinkButton = BuildLbtnSchHouse()
            parser.AddParsedSubObject(lbtnSchHouseCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>Scholarship:</td>" & vbCrLf & "                            <td>"))
            Dim dopSchScholarshipCtrl As DropDownList = BuildDopSchScholarship()
            parser.AddParsedSubObject(dopSchScholarshipCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim lbtnSchScholrashipCtrl As LinkButton = BuildLbtnSchScholraship()
            parser.AddParsedSubObject(lbtnSchScholrashipCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>Denomination:</td>" & vbCrLf & "                            <td>"))
            Dim dopSchDenomCtrl As DropDownList = BuildDopSchDenom()
            parser.AddParsedSubObject(dopSchDenomCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim lbtnSchDenomCtrl As LinkButton = BuildLbtnSchDenom()
            parser.AddParsedSubObject(lbtnSchDenomCtrl)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        " & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>Level Positions:</td>" & vbCrLf & "                            <td>"))
            Dim dopLevelPosCtrl As DropDownList = BuildDopLevelPos()
            parser.AddParsedSubObject(dopLevelPosCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                            <td>"))
            Dim linkButton2Ctrl As LinkButton = BuildLinkButton2()
            parser.AddParsedSubObject(linkButton2Ctrl)
            ' The last slice of the resource text. Nothing is added to the template after it.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(81499, 369, True))
        End Sub

        ''' <summary>
        ''' Sets up the page before any life-cycle event. FrameworkInitialize calls it with this
        ''' same instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(pageCtrl As myhead_records_aspx)
            ' MasterPageFile can only be set up to PreInit. Setting it here during
            ' FrameworkInitialize comes ahead of that.
            pageCtrl.MasterPageFile = "~/myHead/iHead.master"
            ' This is a placeholder title. A page title set elsewhere would override it.
            pageCtrl.Title = "Untitled Page"
            ' Gives the base class a chance to set the request culture before any control is
            ' built.
            Me.InitializeCulture()
            ' The names must match ContentPlaceHolder IDs in iHead.master. A name with no matching
            ' placeholder makes the page fail when the master is applied.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = pageCtrl
            ' Both literals hold only line breaks, so they add no visible content of their own.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Called by the base Page at the start of request processing. Each step below depends on
        ''' the one before it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base setup runs first so the page is ready to accept a resource pointer and child
            ' controls.
            MyBase.FrameworkInitialize()
            ' Must run before BuildControlTree, because the resource-based literals in
            ' BuildMainContent read from this pointer.
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            ' Attaches the shared dependency list built by the first constructor to this instance.
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Turns on request validation. Reading Form, QueryString or Cookies after this throws
            ' HttpRequestValidationException when a value looks like markup, for example a student
            ' ID typed as "<b>".
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed number that identifies this page type. ASP.NET mixes it into view
            ' state checks, so changing it affects view state posted back to this page.
            Return 1968978739
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Hands the request to the base Page, which runs FrameworkInitialize and then the page
            ' life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

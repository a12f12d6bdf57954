' Builds the teacher reports page on top of the Global.myTeacher_Reports_Default base class and
' serves it as an HTTP handler. FrameworkInitialize sets the string resource pointer and then
' calls __BuildControlTree, which registers two content templates for the iTeacher master page.
' When the master fills those regions, __BuildControlContent1 adds a script include and
' __BuildControlContent2 mixes literal HTML with filter dropdowns, required-field validators and
' report link buttons, each made by its own __BuildControl function. Every builder stores its
' control in a base-class field and wires events to base-class handlers, so those fields and
' handler names must stay in step with the base class. Shared fields cache the file dependency
' list after the first construction.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page type for ~/myTeacher/Reports/Default.aspx. It only assembles the controls; the filter
    ''' and report reactions are the inherited handlers named in the AddHandler calls below.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_reports_default_aspx
        Inherits Global.myTeacher_Reports_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set True by the first constructor run, so the dependency list is built once per
        ''' application domain and reused by every later instance of this page.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize. The
        ''' CreateResourceBasedLiteralControl calls in __BuildControlContent2 read their markup
        ''' through that pointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths. It is computed once in the constructor and
        ''' handed to AddWrappedFileDependencies on every page initialization, so a change to any
        ''' listed file invalidates the compiled page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because the virtual path is
            ' instance state rather than shared state.
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Reports/Default.aspx"
            ' Only the first constructed instance takes this branch; later instances reuse the
            ' shared values left behind.
            If Not __initialized Then
                __stringResource = Nothing
                ' VB array bounds are inclusive, so dependencies(3) holds four paths at indices 0
                ' to 3. Listing a fifth file needs the bound raised to 4.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Reports/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Reports/Default.aspx.cs"
                ' Converts the raw path list into the form AddWrappedFileDependencies expects, so
                ' the conversion cost is paid once instead of per request.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, so each request for this page gets this script timeout,
            ' which is measured in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            ' The container is the content control for headContent. Casting it to IParserAccessor
            ' lets the literal be added as a parsed child, the same way markup would be.
            Dim parser As IParserAccessor = container
            ' The browser resolves the script path relative to the page URL: from
            ' /myTeacher/Reports/ the two ../ steps reach the application root, which gives
            ' Scripts/Scripts.js there. Moving the page to another folder depth changes which file
            ' is loaded.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim informLabel As New Label()
            ' Each builder assigns the new control to its base-class field before configuring it,
            ' so base-class code can reach the control through that field for the rest of the page
            ' life cycle.
            lblinform = informLabel
            informLabel.TemplateControl = Me
            ' The theme skin is applied before ID and Text are set, so the explicit values here
            ' override any skin values for the same properties.
            informLabel.ApplyStyleSheetSkin(Me)
            informLabel.ID = "lblinform"
            informLabel.Text = "General Options (Select where applicable)"
            Return informLabel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGenderBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGenderMaleItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Male"
            item.Value = "Male"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGenderFemaleItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Female"
            item.Value = "Female"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlGenderItems(ByVal items As ListItemCollection)
            ' Add order is display order, so '-' is first and is the selection on a fresh page.
            Dim blankItem As ListItem = __BuildControlGenderBlankItem()
            items.Add(blankItem)
            Dim maleItem As ListItem = __BuildControlGenderMaleItem()
            items.Add(maleItem)
            Dim femaleItem As ListItem = __BuildControlGenderFemaleItem()
            items.Add(femaleItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopGender() As DropDownList
            Dim list As New DropDownList()
            ' dopGender has no AutoPostBack or handler, so its choice reaches the server only when
            ' another control causes a postback.
            dopGender = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopGender"
            __BuildControlGenderItems(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAccYearBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' An empty Value is what RequiredFieldValidator compares against by default, so
            ' leaving this '-' item selected fails RequiredFieldValidator4.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlAccYearItems(ByVal items As ListItemCollection)
            ' The blank item is the only design-time entry. Academic years come from data binding
            ' and are appended after it.
            Dim blankItem As ListItem = __BuildControlAccYearBlankItem()
            items.Add(blankItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopAccYear() As DropDownList
            Dim list As New DropDownList()
            dopAccYear = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopAccYear"
            ' With AppendDataBoundItems True, binding keeps '-' and adds rows after it. For
            ' example, binding two rows gives three items, with '-' at index 0, so the user must
            ' still actively choose a year.
            list.AppendDataBoundItems = True
            ' Bound rows must provide an AcademicYear column for the displayed text and a YearID
            ' column for the value, or DataBind throws.
            list.DataTextField = "AcademicYear"
            list.DataValueField = "YearID"
            list.Width = New Unit(100.0, UnitType.Pixel)
            ' AutoPostBack submits the form as soon as the selection changes. The server then
            ' raises SelectedIndexChanged, which runs dopAccYear_SelectedIndexChanged.
            list.AutoPostBack = True
            __BuildControlAccYearItems(list.Items)
            ' The handler is attached while the tree is built, so it is in place before postback
            ' data is processed and change events are raised.
            AddHandler list.SelectedIndexChanged, AddressOf dopAccYear_SelectedIndexChanged
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator4 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator4"
            ' ControlToValidate is resolved by ID within the same naming container, so renaming
            ' dopAccYear also requires changing this string.
            validator.ControlToValidate = "dopAccYear"
            validator.ErrorMessage = "Student ID Require"
            validator.SetFocusOnError = True
            ' Group stdID links this validator to lbtnstdTerminalRpt together with
            ' RequiredFieldValidator5 and rStdID; validators outside that group are not checked by
            ' that link.
            validator.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = validator
            ' The '*' child becomes the validator's Text, which is shown beside the list on
            ' failure in place of ErrorMessage. ErrorMessage still feeds any ValidationSummary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTermBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTermItems(ByVal items As ListItemCollection)
            Dim blankItem As ListItem = __BuildControlTermBlankItem()
            items.Add(blankItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopTerm() As DropDownList
            Dim list As New DropDownList()
            dopTerm = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopTerm"
            ' AppendDataBoundItems keeps its default of False, so binding terms replaces the '-'
            ' item. After a bind the first term is selected, and RequiredFieldValidator5 passes
            ' unless that term's TermID is empty.
            list.DataTextField = "TermName"
            list.DataValueField = "TermID"
            list.Width = New Unit(100.0, UnitType.Pixel)
            list.AutoPostBack = True
            __BuildControlTermItems(list.Items)
            ' Changing the term posts back immediately, as AutoPostBack is set above, and runs
            ' dopTerm_SelectedIndexChanged.
            AddHandler list.SelectedIndexChanged, AddressOf dopTerm_SelectedIndexChanged
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator5 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator5"
            validator.ControlToValidate = "dopTerm"
            validator.ErrorMessage = "Student ID Require"
            validator.SetFocusOnError = True
            validator.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDayBoardingBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDayItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Day"
            item.Value = "Day"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBoardingItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Boarding"
            item.Value = "Boarding"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlDayBoardingItems(ByVal items As ListItemCollection)
            ' Three fixed items: '-', Day and Boarding. Text and Value are the same for Day and
            ' Boarding, so SelectedValue yields the displayed word, or an empty value for '-'.
            Dim blankItem As ListItem = __BuildControlDayBoardingBlankItem()
            items.Add(blankItem)
            Dim dayItem As ListItem = __BuildControlDayItem()
            items.Add(dayItem)
            Dim boardingItem As ListItem = __BuildControlBoardingItem()
            items.Add(boardingItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopDayBoarding() As DropDownList
            Dim list As New DropDownList()
            dopDayBoarding = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopDayBoarding"
            ' Like dopGender, this list has no postback or handler, and its value is read only on
            ' another control's postback.
            __BuildControlDayBoardingItems(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPanel1() As Panel
            Dim optionsPanel As New Panel()
            ' Panel1 gets no children from this builder. The resource-based literal added after it
            ' is a sibling, not content of the panel.
            Panel1 = optionsPanel
            optionsPanel.TemplateControl = Me
            optionsPanel.ApplyStyleSheetSkin(Me)
            optionsPanel.ID = "Panel1"
            optionsPanel.Width = New Unit(700.0, UnitType.Pixel)
            Return optionsPanel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnTeacherDemo() As LinkButton
            Dim button As New LinkButton()
            lbtnTeacherDemo = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnTeacherDemo"
            button.Text = "Demography"
            ' No validator in this page belongs to TeacherGroup, so this page's validation never
            ' blocks this click.
            button.ValidationGroup = "TeacherGroup"
            AddHandler button.Click, AddressOf lbtnTeacherDemo_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnTeacherSubjects() As LinkButton
            Dim button As New LinkButton()
            lbtnTeacherSubjects = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnTeacherSubjects"
            button.Text = "Subjects"
            ' No ValidationGroup means the default empty group. No validator here is in that
            ' group, so the click is never blocked by validation.
            AddHandler button.Click, AddressOf lbtnTeacherSubjects_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnTeacherClass() As LinkButton
            Dim button As New LinkButton()
            lbtnTeacherClass = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnTeacherClass"
            button.Text = "Class"
            AddHandler button.Click, AddressOf lbtnTeacherClass_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTeacherClassBlankItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTeacherClassItems(ByVal items As ListItemCollection)
            Dim blankItem As ListItem = __BuildControlTeacherClassBlankItem()
            items.Add(blankItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpTeacherClass() As DropDownList
            Dim list As New DropDownList()
            drpTeacherClass = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpTeacherClass"
            ' Explicitly False, so binding classes discards the '-' item. For example, binding
            ' three classes leaves exactly three items with the first selected, which the Class
            ' validator then accepts.
            list.AppendDataBoundItems = False
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            list.Width = New Unit(150.0, UnitType.Pixel)
            list.AutoPostBack = True
            __BuildControlTeacherClassItems(list.Items)
            ' Changing the class posts back and runs drpTeacherClass_SelectedIndexChanged.
            AddHandler list.SelectedIndexChanged, AddressOf drpTeacherClass_SelectedIndexChanged
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            validator.ControlToValidate = "drpTeacherClass"
            validator.ErrorMessage = "Required"
            ' Only a control whose ValidationGroup is 'Validator' triggers this check, and none of
            ' the links built in this page carries that group.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTeacherSubjectChooseItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTeacherSubjectItems(ByVal items As ListItemCollection)
            Dim chooseItem As ListItem = __BuildControlTeacherSubjectChooseItem()
            items.Add(chooseItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopTeacherSubject() As DropDownList
            Dim list As New DropDownList()
            dopTeacherSubject = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopTeacherSubject"
            ' The '-Choose-' placeholder has an empty value. AppendDataBoundItems stays False, so
            ' binding subjects replaces the placeholder.
            list.DataTextField = "SubjectName"
            list.DataValueField = "SubjectID"
            list.Width = New Unit(150.0, UnitType.Pixel)
            __BuildControlTeacherSubjectItems(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator3 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            validator.ControlToValidate = "dopTeacherSubject"
            validator.ErrorMessage = "Class Required"
            validator.SetFocusOnError = True
            ' TeacherClassGrp is shared with lbtnTeacherAssessment, so that link posts back only
            ' when dopTeacherSubject has a non-empty selection.
            validator.ValidationGroup = "TeacherClassGrp"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnTeacherAssessment() As LinkButton
            Dim button As New LinkButton()
            lbtnTeacherAssessment = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnTeacherAssessment"
            button.Text = "Assessment"
            button.ValidationGroup = "TeacherClassGrp"
            AddHandler button.Click, AddressOf lbtnTeacherAssessment_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassChooseItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlClassItems(ByVal items As ListItemCollection)
            Dim chooseItem As ListItem = __BuildControlClassChooseItem()
            items.Add(chooseItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim list As New DropDownList()
            dopClass = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopClass"
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            ' As with drpTeacherClass, binding replaces '-Choose-' instead of appending to it.
            list.AppendDataBoundItems = False
            __BuildControlClassItems(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            ' dopClass is watched by two validators in different groups: this one fires for
            ' stdID_2 and RequiredFieldValidator6 fires for classGroup. Each set of links
            ' therefore checks the list only through its own validator.
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Class Required"
            validator.SetFocusOnError = True
            validator.ValidationGroup = "stdID_2"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator6 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator6"
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Class Required"
            validator.SetFocusOnError = True
            ' classGroup is used by the class Assessment, Positions and terminal-report links and
            ' by LinkButton1, so each of them needs dopClass to hold a non-empty value.
            validator.ValidationGroup = "classGroup"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnClassLstrpt() As LinkButton
            Dim button As New LinkButton()
            lbtnClassLstrpt = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnClassLstrpt"
            button.Text = "Class List"
            ' No group is set, so Class List posts back even when dopClass is still on '-Choose-'.
            ' The classGroup links would be stopped in that case.
            AddHandler button.Click, AddressOf lbtnClassLstrpt_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnClassAssessment() As LinkButton
            Dim button As New LinkButton()
            lbtnClassAssessment = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnClassAssessment"
            button.Text = "Assessment"
            button.ValidationGroup = "classGroup"
            AddHandler button.Click, AddressOf lbtnClassAssessment_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnClassPositionsRpt() As LinkButton
            Dim button As New LinkButton()
            lbtnClassPositionsRpt = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnClassPositionsRpt"
            button.Text = "Positions"
            button.ValidationGroup = "classGroup"
            AddHandler button.Click, AddressOf lbtnClassPositionsRpt_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnClassTermnalRpt() As LinkButton
            Dim button As New LinkButton()
            lbtnClassTermnalRpt = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnClassTermnalRpt"
            button.Text = ""
            button.ValidationGroup = "classGroup"
            ' The onclick script runs before the postback script in the link's href. If the user
            ' cancels, confirm returns false and nothing is sent. If the user presses OK,
            ' classGroup validation still has to pass before lbtnClassTermnalRpt_Click runs.
            button.OnClientClick = "return confirm('This will send directly to printer.Sure you want to Print all Terminal Reports for selected class?') "
            AddHandler button.Click, AddressOf lbtnClassTermnalRpt_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLinkButton1() As LinkButton
            Dim button As New LinkButton()
            LinkButton1 = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "LinkButton1"
            button.Text = ""
            ' Shares classGroup, so a click is held back by RequiredFieldValidator6 when no class
            ' is chosen.
            button.ValidationGroup = "classGroup"
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim box As New TextBox()
            txtStudentID = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            ' A plain text box. rStdID rejects it when it is empty or holds only spaces, because
            ' RequiredFieldValidator trims the value before comparing.
            box.ID = "txtStudentID"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrStdID() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            rStdID = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "rStdID"
            ' The '*' for this validator appears directly after the text box, before the Search
            ' link.
            validator.ControlToValidate = "txtStudentID"
            validator.ErrorMessage = "Student ID Require"
            validator.SetFocusOnError = True
            validator.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbtnstdTerminalRpt() As LinkButton
            Dim button As New LinkButton()
            lbtnstdTerminalRpt = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "lbtnstdTerminalRpt"
            button.Text = "Terminal Report"
            ' Checks all three stdID validators at once. For example, with a year picked, the term
            ' left at '-', and ID 1234 typed, client validation stops the postback and shows '*'
            ' next to the term list.
            button.ValidationGroup = "stdID"
            AddHandler button.Click, AddressOf lbtnstdTerminalRpt_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' Literal fragments open HTML elements that later fragments close around the controls.
            ' This one leaves <td align="center"> open for lblinform, and the next fragment closes
            ' it, so a control must move together with its surrounding literals.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th> Teacher: Reports</th></tr>" & vbCrLf & "             <tr><td align=""center"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            " & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Gender:"))
            ' Children render in the order added, so the filter row reads Gender, Academic year,
            ' Term, Day/Boarding. Each validator is added right after its list so that its '*'
            ' appears beside it.
            Dim genderList As DropDownList = __BuildControldopGender()
            parser.AddParsedSubObject(genderList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Academic year:"))
            Dim accYearList As DropDownList = __BuildControldopAccYear()
            parser.AddParsedSubObject(accYearList)
            Dim accYearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(accYearValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             Term:"))
            Dim termList As DropDownList = __BuildControldopTerm()
            parser.AddParsedSubObject(termList)
            Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Day/Boarding:"))
            Dim dayBoardingList As DropDownList = __BuildControldopDayBoarding()
            parser.AddParsedSubObject(dayBoardingList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>         " & vbCrLf & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        </tbody>" & vbCrLf & "    </table>" & vbCrLf & "                                                        " & vbCrLf & "    <br />" & vbCrLf & "    "))
            Dim optionsPanel As Panel = __BuildControlPanel1()
            parser.AddParsedSubObject(optionsPanel)
            ' Inserts markup from the page's string resource by start and length; the True flag
            ' marks it as ASCII-only text. The literal after lbtnTeacherDemo begins with </td>, so
            ' this block must leave a cell open for the link.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(88933, 393, True))
            Dim teacherDemoButton As LinkButton = __BuildControllbtnTeacherDemo()
            parser.AddParsedSubObject(teacherDemoButton)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim teacherSubjectsButton As LinkButton = __BuildControllbtnTeacherSubjects()
            parser.AddParsedSubObject(teacherSubjectsButton)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim teacherClassButton As LinkButton = __BuildControllbtnTeacherClass()
            parser.AddParsedSubObject(teacherClassButton)
            ' Closes the teacher link row and opens a three-column cell for the teacher's class
            ' list.
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        " & vbCrLf & "                          <tr>" & vbCrLf & "                        <td colspan=""3"">Class: "))
            Dim teacherClassList As DropDownList = __BuildControldrpTeacherClass()
            parser.AddParsedSubObject(teacherClassList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim teacherClassValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(teacherClassValidator)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td></td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td colspan=""3"">Subject:"))
            Dim teacherSubjectList As DropDownList = __BuildControldopTeacherSubject()
            parser.AddParsedSubObject(teacherSubjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim teacherSubjectValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(teacherSubjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim teacherAssessmentButton As LinkButton = __BuildControllbtnTeacherAssessment()
            parser.AddParsedSubObject(teacherAssessmentButton)
            ' Second resource block, placed between the teacher Assessment link and dopClass. The
            ' '*' markers of both dopClass validators follow in the same cell, closed by the
            ' literal after them.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(89326, 509, True))
            Dim classDropDown As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classDropDown)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim classGroupValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(classGroupValidator)
            ' Opens a nested table whose first row holds the three class report links, each in its
            ' own cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    <table>" & vbCrLf & "                    <tr><td>" & vbCrLf & "                        "))
            Dim classListButton As LinkButton = __BuildControllbtnClassLstrpt()
            parser.AddParsedSubObject(classListButton)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td> "))
            Dim classAssessmentButton As LinkButton = __BuildControllbtnClassAssessment()
            parser.AddParsedSubObject(classAssessmentButton)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim classPositionsButton As LinkButton = __BuildControllbtnClassPositionsRpt()
            parser.AddParsedSubObject(classPositionsButton)
            ' Ends the first link row and starts the next one. The terminal-report link is added
            ' straight after <tr>, before the following <td>.
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>"))
            Dim classTerminalButton As LinkButton = __BuildControllbtnClassTermnalRpt()
            parser.AddParsedSubObject(classTerminalButton)
            parser.AddParsedSubObject(New LiteralControl("<td>" & vbCrLf & "                             </td>" & vbCrLf & "                        <td>"))
            Dim spareButton As LinkButton = __BuildControlLinkButton1()
            parser.AddParsedSubObject(spareButton)
            ' Starts the student row, where the ID box, its validator, the Search link and the
            ' Terminal Report link follow.
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td></td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        " & vbCrLf & "                        <tr><td colspan=""2"">Student:" & vbCrLf & "                    "))
            Dim studentIdBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim studentIdValidator As RequiredFieldValidator = __BuildControlrStdID()
            parser.AddParsedSubObject(studentIdValidator)
            ' The search link uses an absolute path, so it only resolves when the application runs
            ' under /velveRia. It also calls the client function popSecondaryLarge, which is not
            ' defined in this class.
            parser.AddParsedSubObject(New LiteralControl("<a href=""javascript:popSecondaryLarge('/velveRia/myTeacher/Classes/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf & "                </td>" & vbCrLf & "                        <td> "))
            Dim studentTerminalButton As LinkButton = __BuildControllbtnstdTerminalRpt()
            parser.AddParsedSubObject(studentTerminalButton)
            ' Final child of mainContent; nothing is added after it, so it ends that content
            ' region.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(89835, 383, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal container As myteacher_reports_default_aspx)
            ' MasterPageFile may only be set up to PreInit, and FrameworkInitialize runs earlier
            ' than that, so this assignment is accepted here.
            container.MasterPageFile = "~/myTeacher/iTeacher.master"
            container.Title = "Untitled Page"
            ' Calls the page's InitializeCulture hook, which the base class may override, before
            ' any content template is registered.
            Me.InitializeCulture()
            ' The keys must match ContentPlaceHolder IDs in iTeacher.master. The builder methods
            ' run only when the master creates those placeholders, not at this point.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = container
            ' Only whitespace around the Content blocks is added directly to the page.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must run before __BuildControlTree, because the resource-based literals it later
            ' creates read through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the shared, precomputed dependency list for this request's page instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation. Later reads of form, query string or cookie values then
            ' throw if they contain markup-like input, for example a student ID typed as
            ' <b>12</b>.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value the framework uses to identify this page type, for example when
            ' checking view state. It stays the same for every instance.
            Return 1265851716
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' IHttpHandler entry point. The whole page life cycle, including FrameworkInitialize,
            ' runs through the base implementation.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

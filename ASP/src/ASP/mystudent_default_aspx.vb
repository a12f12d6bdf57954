' Builds the control tree for the student reports page: a master page with two content templates,
' an empty panel, a label, three drop-down lists, two required-field validators and a table of
' report link buttons wired to inherited handlers. The constructor records the page's virtual path
' and, once per application domain, builds the file dependency list. FrameworkInitialize then sets
' the string resource pointer, runs __BuildControlTree, attaches the dependencies and turns on
' request validation. __BuildControlTree only registers __BuildControlContent1 and
' __BuildControlContent2 as content templates, and the framework runs them later when the master
' page is applied. Each __BuildControl method creates one control, stores it in the matching
' inherited field, applies the skin and sets properties and handlers, and then its caller adds the
' control to the parent.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page handler for ~/myStudent/Default.aspx. It derives from myStudent_Default and builds the
    ''' control tree that the code-behind's Protected fields point to.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class mystudent_default_aspx
        Inherits myStudent_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' These are shared per application domain, so the setup in the constructor runs once; the
        ''' flag is read and set without a lock.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource given to SetStringResourcePointer in FrameworkInitialize. The
        ''' two CreateResourceBasedLiteralControl calls in __BuildControlContent2 read their markup
        ''' from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency object built once in the constructor, which
        ''' FrameworkInitialize attaches to every instance through AddWrappedFileDependencies.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over these members.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' This runs before the first-run check, so every instance knows which page file it
            ' serves, whether or not the shared setup has already happened.
            MyBase.AppRelativeVirtualPath = "~/myStudent/Default.aspx"
            ' Later constructions skip this block and reuse the shared values stored by the first
            ' run.
            If Not __initialized Then
                ' This must be read before FrameworkInitialize, which hands the resource to
                ' SetStringResourcePointer for the resource-based literals.
                __stringResource = Nothing
                ' An upper bound of 3 gives four entries; a change to any of these files
                ' invalidates the page.
                Dim dependencies(3) As String
                ' The list covers the page, its master and the two .cs code files, so an edit to
                ' the master or to either code file also invalidates this page.
                dependencies(0) = "~/myStudent/Default.aspx"
                dependencies(1) = "~/myStudent/iPupil.master"
                dependencies(2) = "~/myStudent/iPupil.master.cs"
                dependencies(3) = "~/myStudent/Default.aspx.cs"
                ' The four virtual paths become one object held in the shared field, so the
                ' conversion is not repeated on each request.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields have been assigned.
                __initialized = True
            End If
            ' Server.ScriptTimeout is in seconds and is set on every instance, not only in the
            ' first-run block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The cast to IParserAccessor adds children the same way parsed markup would, so they
            ' become child controls in call order.
            Dim parser As IParserAccessor = __ctrl
            ' The headContent template adds only a line break to the master's head placeholder.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPanel1() As Panel
            Dim ctl As New Panel()
            ' Assigning the inherited field lets the code-behind reach the panel directly, without
            ' a FindControl lookup by ID.
            Panel1 = ctl
            ' Setting TemplateControl to this page makes URL resolution and template lookups
            ' inside the control work relative to this page.
            ctl.TemplateControl = Me
            ' The stylesheet-theme skin, if one applies, is set before the properties below, so
            ' the explicit ID and width here override the skin.
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Panel1"
            ctl.Width = New Unit(700.0, UnitType.Pixel)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblinform() As Label
            Dim ctl As New Label()
            lblinform = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblinform"
            ' The label text is fixed here; any code-behind change to lblinform.Text replaces it.
            ctl.Text = "General Options (Select where applicable)"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' The placeholder Value is empty, and RequiredFieldValidator4 sets no InitialValue. So
            ' leaving "-" selected counts as no selection and fails validation.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            ' This helper only adds the single "-" item returned by __BuildControl__control3 to
            ' the collection it receives.
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldopAccYear() As DropDownList
            Dim ctl As New DropDownList()
            dopAccYear = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopAccYear"
            ' AppendDataBoundItems keeps the "-" item when years are bound; without it, binding
            ' would clear the list first.
            ctl.AppendDataBoundItems = True
            ' These field names must match the columns selected in loadCombos.
            ctl.DataTextField = "AcademicYear"
            ctl.DataValueField = "YearID"
            ctl.Width = New Unit(100.0, UnitType.Pixel)
            ' AutoPostBack makes a year change post back at once, so
            ' dopAccYear_SelectedIndexChanged can refill the terms.
            ctl.AutoPostBack = True
            ' The "-" item is added after the binding fields are set. On first load it is the only
            ' item, so it is selected until the years are bound behind it.
            __BuildControl__control2(ctl.Items)
            ' The handler runs during postback event processing, after the page's Load stage, so
            ' any term refill happens after Load.
            AddHandler ctl.SelectedIndexChanged, AddressOf dopAccYear_SelectedIndexChanged
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator4"
            ' ControlToValidate is an ID string resolved in the validator's naming container, so
            ' dopAccYear and this validator must stay in the same content template.
            ctl.ControlToValidate = "dopAccYear"
            ctl.ErrorMessage = "Student ID Require"
            ' When validation fails, SetFocusOnError moves keyboard focus to the year list.
            ctl.SetFocusOnError = True
            ' A DropDownList does not cause validation by default, so the year list's own
            ' AutoPostBack is not blocked by this group. Only the stdID report links trigger it.
            ctl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctl
            ' The "*" child content is what the validator shows beside the list when it is
            ' invalid. ErrorMessage is only used where a validation summary shows it.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldopTerm() As DropDownList
            Dim ctl As New DropDownList()
            dopTerm = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopTerm"
            ' AppendDataBoundItems is off here, so if the terms are filled by data binding the "-"
            ' item is cleared. Only dopAccYear posts back on change.
            ctl.DataTextField = "TermName"
            ' With no AppendDataBoundItems set, binding terms to this list replaces the "-" item,
            ' so the term validator then sees a real TermID whenever at least one row is bound.
            ctl.DataValueField = "TermID"
            ctl.Width = New Unit(100.0, UnitType.Pixel)
            ' Before any binding, the "-" item is the only term, which makes the term validator
            ' fail until terms are loaded and one is chosen.
            __BuildControl__control4(ctl.Items)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator5"
            ' This validator has the same rule as the year validator: an empty selected value
            ' fails in group stdID and blocks every report link.
            ctl.ControlToValidate = "dopTerm"
            ctl.ErrorMessage = "Student ID Require"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "stdID"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As ListItem
            Dim item As New ListItem()
            item.Text = "Day"
            ' Value equals Text for both real options, so the code-behind can compare against
            ' "Day" or "Boarding" whichever property it reads.
            item.Value = "Day"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "Boarding"
            item.Value = "Boarding"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
            ' The blank item is added first, so it is selected by default when no selection has
            ' been made. No validator targets this list, so "-" can be submitted as an empty
            ' value.
            Dim blankItem As ListItem = __BuildControl__control7()
            __ctrl.Add(blankItem)
            Dim dayItem As ListItem = __BuildControl__control8()
            __ctrl.Add(dayItem)
            Dim boardingItem As ListItem = __BuildControl__control9()
            __ctrl.Add(boardingItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldopDayBoarding() As DropDownList
            Dim ctl As New DropDownList()
            dopDayBoarding = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopDayBoarding"
            ' The list is 70 px wide, narrower than the 100 px year and term lists.
            ctl.Width = New Unit(70.0, UnitType.Pixel)
            __BuildControl__control6(ctl.Items)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlltbnStdReport() As LinkButton
            Dim ctl As New LinkButton()
            ltbnStdReport = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "ltbnStdReport"
            ctl.Text = "Demography"
            ' All report links share ValidationGroup stdID, so clicking one validates year and
            ' term on the client before posting back.
            ctl.ValidationGroup = "stdID"
            ' On the server, Click still fires after validation runs for group stdID. The handler
            ' has to check Page.IsValid if it must not run with missing year or term, for example
            ' when client script is off.
            AddHandler ctl.Click, AddressOf ltbnStdReport_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnstdTerminalRpt() As LinkButton
            Dim ctl As New LinkButton()
            lbtnstdTerminalRpt = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnstdTerminalRpt"
            ctl.Text = "Terminal Report"
            ctl.ValidationGroup = "stdID"
            ' Like every report link here, this one only wires its click to an inherited handler;
            ' the report itself is built there.
            AddHandler ctl.Click, AddressOf lbtnstdTerminalRpt_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnstdAcaRpt() As LinkButton
            Dim ctl As New LinkButton()
            lbtnstdAcaRpt = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnstdAcaRpt"
            ctl.Text = "Academic Report"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf lbtnstdAcaRpt_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnstdStatusHis() As LinkButton
            Dim ctl As New LinkButton()
            lbtnstdStatusHis = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnstdStatusHis"
            ctl.Text = "Status History"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf lbtnstdStatusHis_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnStdAsessment() As LinkButton
            Dim ctl As New LinkButton()
            lbtnStdAsessment = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnStdAsessment"
            ctl.Text = "Assessment"
            ctl.ValidationGroup = "stdID"
            ' The ID keeps its spelling because the inherited field and handler are matched to
            ' lbtnStdAsessment as written.
            AddHandler ctl.Click, AddressOf lbtnStdAsessment_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnStdClassHistory() As LinkButton
            Dim ctl As New LinkButton()
            lbtnStdClassHistory = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnStdClassHistory"
            ctl.Text = "Classes History"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf lbtnStdClassHistory_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlltbnStdFinStatement() As LinkButton
            Dim ctl As New LinkButton()
            ltbnStdFinStatement = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "ltbnStdFinStatement"
            ctl.Text = "Financial Details"
            ctl.ValidationGroup = "stdID"
            AddHandler ctl.Click, AddressOf ltbnStdFinStatement_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnstdBill() As LinkButton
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

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnstdPmnts() As LinkButton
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

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbtnStdPermit() As LinkButton
            Dim ctl As New LinkButton()
            lbtnStdPermit = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbtnStdPermit"
            ctl.ValidationGroup = "stdID"
            ' confirm returns false on Cancel, so the link does not post back and
            ' lbtnStdPermit_Click never runs.
            ctl.OnClientClick = "return confirm('Sure you want to generate permit for student? This will replace any previous permit')"
            Dim parser As IParserAccessor = ctl
            ' The link text is this literal, leading line break and spaces included, rather than a
            ' Text property.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Permit"))
            AddHandler ctl.Click, AddressOf lbtnStdPermit_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' Render order equals the order of AddParsedSubObject calls. The literals open and
            ' close table cells around each control, so moving a call moves or breaks the layout.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' Panel1 is added empty, and the table markup that follows is its sibling in
            ' mainContent, not its child. Setting its width does not constrain the table.
            Dim mainPanel As Panel = __BuildControlPanel1()
            parser.AddParsedSubObject(mainPanel)
            ' This literal opens the report table and header, leaving the label's cell open for
            ' lblinform.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"" width=""100%"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th> Student: Reports</th></tr>" & vbCrLf & "             <tr><td align=""center"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            " & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Academic year:"))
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
            ' Static markup taken from the string resource set in FrameworkInitialize, not from an
            ' inline literal.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(37336, 386, True))
            Dim stdReportLink As LinkButton = __BuildControlltbnStdReport()
            parser.AddParsedSubObject(stdReportLink)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim terminalRptLink As LinkButton = __BuildControllbtnstdTerminalRpt()
            parser.AddParsedSubObject(terminalRptLink)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>"))
            Dim acaRptLink As LinkButton = __BuildControllbtnstdAcaRpt()
            parser.AddParsedSubObject(acaRptLink)
            parser.AddParsedSubObject(New LiteralControl("                       " & vbCrLf & "                </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr><td>" & vbCrLf & "                            "))
            Dim statusHisLink As LinkButton = __BuildControllbtnstdStatusHis()
            parser.AddParsedSubObject(statusHisLink)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>  " & vbCrLf & "                            "))
            Dim assessmentLink As LinkButton = __BuildControllbtnStdAsessment()
            parser.AddParsedSubObject(assessmentLink)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim classHistoryLink As LinkButton = __BuildControllbtnStdClassHistory()
            parser.AddParsedSubObject(classHistoryLink)
            ' This is a second span of the same string resource, placed between the class history
            ' link and the financial link, with the same ordering dependency.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(37722, 368, True))
            Dim finStatementLink As LinkButton = __BuildControlltbnStdFinStatement()
            parser.AddParsedSubObject(finStatementLink)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        <td>"))
            Dim billLink As LinkButton = __BuildControllbtnstdBill()
            parser.AddParsedSubObject(billLink)
            parser.AddParsedSubObject(New LiteralControl("   </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim pmntsLink As LinkButton = __BuildControllbtnstdPmnts()
            parser.AddParsedSubObject(pmntsLink)
            parser.AddParsedSubObject(New LiteralControl("  </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim permitLink As LinkButton = __BuildControllbtnStdPermit()
            parser.AddParsedSubObject(permitLink)
            ' This final literal closes the last row, the body and the open table markup, so any
            ' control added after it renders outside the report table.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                        <td></td>" & vbCrLf & "                        <td></td>                        " & vbCrLf & "                        </tr>" & vbCrLf & "                                           " & vbCrLf & "           " & vbCrLf & "        </tbody>" & vbCrLf & "    </table></td>" & vbCrLf & " </tr>" & vbCrLf & " </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As mystudent_default_aspx)
            ' The master page file and both content templates are set here, before the master is
            ' applied. Template names must match the ContentPlaceHolder IDs headContent and
            ' mainContent in iPupil.master.
            __ctrl.MasterPageFile = "~/myStudent/iPupil.master"
            ' The title is fixed here, and the master or code-behind can overwrite it later in the
            ' page lifecycle.
            __ctrl.Title = "Untitled Page"
            ' Culture is set before any control is created.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            ' The builder delegates are not run here. The framework invokes __BuildControlContent2
            ' when the master instantiates the mainContent placeholder, so these controls do not
            ' exist yet when this method returns.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' On a page with a master, only whitespace literals may sit outside the content
            ' templates, and these two hold nothing but line breaks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first so the page is set up before the resource pointer
            ' and control tree are added.
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built, because the resource-based literals
            ' need it in place by the time the content templates run.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Each instance gets the shared dependency object built by the first constructor, so a
            ' change to any listed file invalidates the page.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of Form, QueryString or Cookies throw
            ' HttpRequestValidationException when they hold markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' This returns a fixed constant. View state saved by this page type is checked against
            ' it, so changing the value makes previously issued view state fail to load.
            Return -902788102
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The request goes straight to the base page lifecycle, which calls
            ' FrameworkInitialize and then raises the control events wired above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

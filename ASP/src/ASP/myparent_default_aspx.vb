' Builds the control tree for the parent reports page at ~/myParent/Default.aspx, which renders
' inside the iParent.master layout and takes its event handlers from myParent_Default.
' FrameworkInitialize first points the page at its string resource, then __BuildControlTree sets
' the master page and registers two content templates. The mainContent template calls one builder
' per control, and each builder stores the new control in the matching page field before returning
' it, so the base class can reach every control by name. The page offers student, academic year,
' term and day/boarding lists plus a grid of report link buttons. The validators on the student,
' year and term lists share the stdID group with every link button, so any report click runs those
' three checks. The shared fields are filled once by the first constructor and reused by every
' later instance.
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class myparent_default_aspx
    Inherits myParent_Default
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set to True once the first constructor has filled the other two shared fields, so later
    ''' instances skip that setup and reuse the stored values.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Passed to SetStringResourcePointer in FrameworkInitialize; the resource-based literal blocks
    ''' in the mainContent template read their markup from it.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped form of the four dependency paths below, handed to AddWrappedFileDependencies by
    ''' every instance during FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        ' Set on every instance, before any setup, so that app-relative URLs the page resolves are
        ' based on this path.
        Me.AppRelativeVirtualPath = "~/myParent/Default.aspx"
        If Not (__initialized) Then
            __stringResource = Nothing
            ' Editing any of these four files, the page markup, the master page or either code
            ' file, makes ASP.NET recompile this page on its next request.
            __fileDependencies = Me.GetWrappedFileDependencies(New String() {"~/myParent/Default.aspx", "~/myParent/iParent.master", "~/myParent/iParent.master.cs", "~/myParent/Default.aspx.cs"})
            __initialized = True
        End If
        ' ScriptTimeout is counted in seconds, so 30000000 gives roughly 347 days, and ASP.NET
        ' only enforces it when debug compilation is off.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)

        ' The headContent template adds one line break and no controls.
        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)))

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlPanel1() As System.Web.UI.WebControls.Panel

        Dim __ctrl As System.Web.UI.WebControls.Panel

        __ctrl = New System.Web.UI.WebControls.Panel

        Me.Panel1 = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Panel1"
        ' Panel1 gets no children in this builder and sits ahead of the reports table, so here it
        ' renders as an empty div 700 pixels wide.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(700, System.Web.UI.WebControls.UnitType.Pixel)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label

        __ctrl = New System.Web.UI.WebControls.Label

        Me.lblinform = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lblinform"
        ' The label text is fixed at build time, so any value the base class assigns later in the
        ' page lifecycle replaces it.
        __ctrl.Text = "General Options (Select where applicable)"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem

        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        ' The "-" placeholder has an empty value, which is exactly what RequiredFieldValidator1
        ' treats as no selection, because a RequiredFieldValidator compares against an
        ' InitialValue that defaults to the empty string.
        __ctrl.Text = "-"
        __ctrl.Value = ""

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem1 As System.Web.UI.WebControls.ListItem

        listItem1 = __BuildControl__control3

        __ctrl.Add(listItem1)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldopStudent() As System.Web.UI.WebControls.DropDownList

        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        Me.dopStudent = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "dopStudent"
        ' These names must match columns of the data source bound to this list: each item shows
        ' its StudentName and posts its StudentID.
        __ctrl.DataTextField = "StudentName"
        __ctrl.DataValueField = "StudentID"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(150, System.Web.UI.WebControls.UnitType.Pixel)

        ' AppendDataBoundItems stays at its default of False here, so binding data to dopStudent
        ' clears the "-" item and leaves only bound rows; dopAccYear differs in this.
        __BuildControl__control2(__ctrl.Items)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator

        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator

        Me.RequiredFieldValidator1 = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        ' ValidationGroup stdID ties this validator to the report link buttons; controls outside
        ' that group, such as the dopAccYear auto postback, never run it.
        __ctrl.ValidationGroup = "stdID"
        __ctrl.ID = "RequiredFieldValidator1"
        ' ControlToValidate holds the control ID as a string, so renaming dopStudent means
        ' updating this value too, or the validator fails to find its target.
        __ctrl.ControlToValidate = "dopStudent"
        __ctrl.ErrorMessage = "RequiredFieldValidator"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The "*" child becomes the text shown inline beside the list when the check fails, while
        ' ErrorMessage is only shown by a ValidationSummary; none is built in this page.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem

        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "-"
        __ctrl.Value = ""

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem1 As System.Web.UI.WebControls.ListItem

        listItem1 = __BuildControl__control5

        __ctrl.Add(listItem1)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldopAccYear() As System.Web.UI.WebControls.DropDownList

        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        Me.dopAccYear = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "dopAccYear"
        ' With AppendDataBoundItems True, bound years are added after the "-" item instead of
        ' replacing it; for example, binding three years yields four items, with "-" at index 0
        ' and still selected.
        __ctrl.AppendDataBoundItems = True
        __ctrl.DataTextField = "AcademicYear"
        __ctrl.DataValueField = "YearID"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel)
        ' AutoPostBack makes each change of selection submit the form at once; a DropDownList does
        ' not cause validation by default, so this postback skips the stdID validators.
        __ctrl.AutoPostBack = True

        __BuildControl__control4(__ctrl.Items)

        ' Year changes reach dopAccYear_SelectedIndexChanged in the base class; no other handler
        ' listens to this list.
        AddHandler __ctrl.SelectedIndexChanged, AddressOf Me.dopAccYear_SelectedIndexChanged

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidator4() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator

        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator

        Me.RequiredFieldValidator4 = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidator4"
        __ctrl.ControlToValidate = "dopAccYear"
        __ctrl.ErrorMessage = "Student ID Require"
        ' SetFocusOnError moves focus to dopAccYear when this check fails; RequiredFieldValidator1
        ' leaves it unset, so a missing student does not take focus.
        __ctrl.SetFocusOnError = True
        __ctrl.ValidationGroup = "stdID"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem

        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "-"
        __ctrl.Value = ""

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem1 As System.Web.UI.WebControls.ListItem

        listItem1 = __BuildControl__control7

        __ctrl.Add(listItem1)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldopTerm() As System.Web.UI.WebControls.DropDownList

        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        Me.dopTerm = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "dopTerm"
        __ctrl.DataTextField = "TermName"
        __ctrl.DataValueField = "TermID"
        __ctrl.Width = New System.Web.UI.WebControls.Unit(100, System.Web.UI.WebControls.UnitType.Pixel)

        ' Like dopStudent, dopTerm keeps AppendDataBoundItems False, so binding data to it drops
        ' this "-" placeholder.
        __BuildControl__control6(__ctrl.Items)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidator5() As System.Web.UI.WebControls.RequiredFieldValidator

        Dim __ctrl As System.Web.UI.WebControls.RequiredFieldValidator

        __ctrl = New System.Web.UI.WebControls.RequiredFieldValidator

        Me.RequiredFieldValidator5 = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RequiredFieldValidator5"
        ' This validator watches dopTerm, so while the placeholder is selected the term is treated
        ' as empty and the check fails.
        __ctrl.ControlToValidate = "dopTerm"
        __ctrl.ErrorMessage = "Student ID Require"
        __ctrl.SetFocusOnError = True
        __ctrl.ValidationGroup = "stdID"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem

        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "-"
        __ctrl.Value = ""

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.ListItem

        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "Day"
        ' Text and Value are equal, so a postback carries "Day", "Boarding", or the empty string
        ' when "-" is chosen.
        __ctrl.Value = "Day"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.ListItem

        Dim __ctrl As System.Web.UI.WebControls.ListItem

        __ctrl = New System.Web.UI.WebControls.ListItem

        __ctrl.Text = "Boarding"
        __ctrl.Value = "Boarding"

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)

        Dim listItem1 As System.Web.UI.WebControls.ListItem

        listItem1 = __BuildControl__control9

        __ctrl.Add(listItem1)

        Dim listItem2 As System.Web.UI.WebControls.ListItem

        listItem2 = __BuildControl__control10

        __ctrl.Add(listItem2)

        Dim listItem3 As System.Web.UI.WebControls.ListItem

        listItem3 = __BuildControl__control11

        __ctrl.Add(listItem3)

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldopDayBoarding() As System.Web.UI.WebControls.DropDownList

        Dim __ctrl As System.Web.UI.WebControls.DropDownList

        __ctrl = New System.Web.UI.WebControls.DropDownList

        Me.dopDayBoarding = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "dopDayBoarding"
        ' No validator watches dopDayBoarding, so the empty "-" choice reaches the report handlers
        ' unchecked.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(70, System.Web.UI.WebControls.UnitType.Pixel)

        ' Adds three static items in this order: "-", "Day" and "Boarding"; the list has no data
        ' fields set, so these are its full contents unless the base class changes them.
        __BuildControl__control8(__ctrl.Items)

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlltbnStdReport() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.ltbnStdReport = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ltbnStdReport"
        __ctrl.Text = "Demography"
        ' Every report link button shares group stdID, so clicking any of them runs validators 1,
        ' 4 and 5, and with client script on, a failing check stops the postback in the browser.
        __ctrl.ValidationGroup = "stdID"

        ' Each link button is wired to exactly one handler in the base class; this one goes to
        ' ltbnStdReport_Click.
        AddHandler __ctrl.Click, AddressOf Me.ltbnStdReport_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnstdTerminalRpt() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnstdTerminalRpt = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnstdTerminalRpt"
        __ctrl.Text = "Terminal Report"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnstdTerminalRpt_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnstdAcaRpt() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnstdAcaRpt = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnstdAcaRpt"
        __ctrl.Text = "Academic Report"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnstdAcaRpt_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnstdStatusHis() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnstdStatusHis = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnstdStatusHis"
        __ctrl.Text = "Status History"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnstdStatusHis_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnStdAsessment() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnStdAsessment = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnStdAsessment"
        __ctrl.Text = "Assessment"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnStdAsessment_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnStdClassHistory() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnStdClassHistory = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnStdClassHistory"
        __ctrl.Text = "Classes History"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnStdClassHistory_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlltbnStdFinStatement() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.ltbnStdFinStatement = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "ltbnStdFinStatement"
        __ctrl.Text = "Financial Details"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.ltbnStdFinStatement_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnstdBill() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnstdBill = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnstdBill"
        __ctrl.Text = "Student Bill"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnstdBill_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnstdPmnts() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnstdPmnts = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnstdPmnts"
        __ctrl.Text = "Term Payments"
        __ctrl.ValidationGroup = "stdID"

        AddHandler __ctrl.Click, AddressOf Me.lbtnstdPmnts_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllbtnStdPermit() As System.Web.UI.WebControls.LinkButton

        Dim __ctrl As System.Web.UI.WebControls.LinkButton

        __ctrl = New System.Web.UI.WebControls.LinkButton

        Me.lbtnStdPermit = __ctrl

        __ctrl.TemplateControl = Me

        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "lbtnStdPermit"
        __ctrl.ValidationGroup = "stdID"
        ' OnClientClick runs first in the browser; if the user cancels the confirm box, the script
        ' returns false and the click does not post back, so lbtnStdPermit_Click never runs.
        __ctrl.OnClientClick = "return confirm('Sure you want to generate permit for student? This will replace any previo"& _ 
            "us permit')"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The caption comes from this parsed literal child instead of the Text property, so it
        ' renders with a leading line break and spaces before "Permit".
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&"                            Permit"))

        AddHandler __ctrl.Click, AddressOf Me.lbtnStdPermit_Click

        Return __ctrl

    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' Children are added in render order, and the literals carry the table markup between
        ' controls, so moving a control means moving the markup around it as well.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)))
        Dim Panel1 As System.Web.UI.WebControls.Panel
        Panel1 = Me.__BuildControlPanel1

        __parser.AddParsedSubObject(Panel1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&"<table class=""adminlist"" width=""100%"">"&ChrW(13)&ChrW(10)&"        <thead>"&ChrW(13)&ChrW(10)&"            <tr><th> Parent: Reports</th></tr>"&ChrW(13)&ChrW(10)&"             <tr><td align=""center"">"))
        Dim lblinform As System.Web.UI.WebControls.Label
        lblinform = Me.__BuildControllblinform

        __parser.AddParsedSubObject(lblinform)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>"&ChrW(13)&ChrW(10)&"            "&ChrW(13)&ChrW(10)&"        </thead>"&ChrW(13)&ChrW(10)&"        <tbody>"&ChrW(13)&ChrW(10)&"        <tr>"&ChrW(13)&ChrW(10)&"        <td>Student:"))
        Dim dopStudent As System.Web.UI.WebControls.DropDownList
        dopStudent = Me.__BuildControldopStudent

        __parser.AddParsedSubObject(dopStudent)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&"                    "))
        Dim RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
        RequiredFieldValidator1 = Me.__BuildControlRequiredFieldValidator1

        __parser.AddParsedSubObject(RequiredFieldValidator1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&"            Academic year:"))
        Dim dopAccYear As System.Web.UI.WebControls.DropDownList
        dopAccYear = Me.__BuildControldopAccYear

        __parser.AddParsedSubObject(dopAccYear)
        Dim RequiredFieldValidator4 As System.Web.UI.WebControls.RequiredFieldValidator
        RequiredFieldValidator4 = Me.__BuildControlRequiredFieldValidator4

        __parser.AddParsedSubObject(RequiredFieldValidator4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&"             Term:"))
        Dim dopTerm As System.Web.UI.WebControls.DropDownList
        dopTerm = Me.__BuildControldopTerm

        __parser.AddParsedSubObject(dopTerm)
        Dim RequiredFieldValidator5 As System.Web.UI.WebControls.RequiredFieldValidator
        RequiredFieldValidator5 = Me.__BuildControlRequiredFieldValidator5

        __parser.AddParsedSubObject(RequiredFieldValidator5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&"            Day/Boarding:"))
        Dim dopDayBoarding As System.Web.UI.WebControls.DropDownList
        dopDayBoarding = Me.__BuildControldopDayBoarding

        __parser.AddParsedSubObject(dopDayBoarding)

        ' The markup here is read from the string resource by offset 46490 and size 386 instead of
        ' an inline string; the later block starts at 46876, which is 46490 plus 386.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46490, 386, True))
        Dim ltbnStdReport As System.Web.UI.WebControls.LinkButton
        ltbnStdReport = Me.__BuildControlltbnStdReport

        __parser.AddParsedSubObject(ltbnStdReport)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("  </td>"&ChrW(13)&ChrW(10)&"                        <td>"))
        Dim lbtnstdTerminalRpt As System.Web.UI.WebControls.LinkButton
        lbtnstdTerminalRpt = Me.__BuildControllbtnstdTerminalRpt

        __parser.AddParsedSubObject(lbtnstdTerminalRpt)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("   </td>"&ChrW(13)&ChrW(10)&"                        <td>"))
        Dim lbtnstdAcaRpt As System.Web.UI.WebControls.LinkButton
        lbtnstdAcaRpt = Me.__BuildControllbtnstdAcaRpt

        __parser.AddParsedSubObject(lbtnstdAcaRpt)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                       "&ChrW(13)&ChrW(10)&"                </td>"&ChrW(13)&ChrW(10)&"                        </tr>"&ChrW(13)&ChrW(10)&"                        <tr><td>"&ChrW(13)&ChrW(10)&"                            "))
        Dim lbtnstdStatusHis As System.Web.UI.WebControls.LinkButton
        lbtnstdStatusHis = Me.__BuildControllbtnstdStatusHis

        __parser.AddParsedSubObject(lbtnstdStatusHis)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("  </td>"&ChrW(13)&ChrW(10)&"                        <td>  "&ChrW(13)&ChrW(10)&"                            "))
        Dim lbtnStdAsessment As System.Web.UI.WebControls.LinkButton
        lbtnStdAsessment = Me.__BuildControllbtnStdAsessment

        __parser.AddParsedSubObject(lbtnStdAsessment)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("  </td>"&ChrW(13)&ChrW(10)&"                        <td>"))
        Dim lbtnStdClassHistory As System.Web.UI.WebControls.LinkButton
        lbtnStdClassHistory = Me.__BuildControllbtnStdClassHistory

        __parser.AddParsedSubObject(lbtnStdClassHistory)

        ' This second resource block runs from offset 46876 for 368 units and holds the markup
        ' between lbtnStdClassHistory and ltbnStdFinStatement.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46876, 368, True))
        Dim ltbnStdFinStatement As System.Web.UI.WebControls.LinkButton
        ltbnStdFinStatement = Me.__BuildControlltbnStdFinStatement

        __parser.AddParsedSubObject(ltbnStdFinStatement)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("  </td>"&ChrW(13)&ChrW(10)&"                        <td>"))
        Dim lbtnstdBill As System.Web.UI.WebControls.LinkButton
        lbtnstdBill = Me.__BuildControllbtnstdBill

        __parser.AddParsedSubObject(lbtnstdBill)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("   </td>"&ChrW(13)&ChrW(10)&"                        <td>"&ChrW(13)&ChrW(10)&"                            "))
        Dim lbtnstdPmnts As System.Web.UI.WebControls.LinkButton
        lbtnstdPmnts = Me.__BuildControllbtnstdPmnts

        __parser.AddParsedSubObject(lbtnstdPmnts)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("  </td>"&ChrW(13)&ChrW(10)&"                        </tr>"&ChrW(13)&ChrW(10)&"                        <tr>"&ChrW(13)&ChrW(10)&"                        <td>"&ChrW(13)&ChrW(10)&"                            "))
        Dim lbtnStdPermit As System.Web.UI.WebControls.LinkButton
        lbtnStdPermit = Me.__BuildControllbtnStdPermit

        ' The permit button is the only control in its table row; the two cells after it are
        ' empty.
        __parser.AddParsedSubObject(lbtnStdPermit)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>"&ChrW(13)&ChrW(10)&"                        <td></td>"&ChrW(13)&ChrW(10)&"                        <td></td>                        "&ChrW(13)&ChrW(10)&"                        </tr>"&ChrW(13)&ChrW(10)&"                                           "&ChrW(13)&ChrW(10)&"           "&ChrW(13)&ChrW(10)&"        </tbody>"&ChrW(13)&ChrW(10)&"    </table></td>"&ChrW(13)&ChrW(10)&" </tr>"&ChrW(13)&ChrW(10)&" </table>"&ChrW(13)&ChrW(10)))

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As myparent_default_aspx)

        ' The master page must be chosen here, before PreInit ends, because ASP.NET rejects a
        ' change to MasterPageFile after that point.
        __ctrl.MasterPageFile = "~/myParent/iParent.master"
        __ctrl.Title = "Untitled Page"

        ' Runs while the tree is being built, so any culture an override sets is in place before
        ' the content templates create their controls.
        InitializeCulture()

        ' Both names must match ContentPlaceHolder IDs in iParent.master; the builders run only
        ' when the master instantiates these templates, not at this call.
        AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent1))
        AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControlContent2))

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' These two page-level literals hold only line breaks and lie outside both content
        ' templates.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&""))

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(""&ChrW(13)&ChrW(10)&ChrW(13)&ChrW(10)))

    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()

        ' Has to come before __BuildControlTree, because the mainContent template reads two markup
        ' blocks from this resource as it builds.
        SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Registers the shared dependency list on this instance, so a change to any listed file
        ' invalidates the compiled page.
        AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, which runs lazily: reading form, query string or cookie
        ' values that contain markup-like input then throws HttpRequestValidationException.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value, so every instance reports the same type hash; ASP.NET uses it in view
        ' state checks, so view state posted from a page rendered with another value fails to
        ' load.
        Return -2121475478
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base page, which runs the full page lifecycle,
        ' including FrameworkInitialize above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

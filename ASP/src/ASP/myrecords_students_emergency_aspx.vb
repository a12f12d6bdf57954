' Builds the control tree for the emergency-contact page at ~/myRecords/Students/Emergency.aspx by
' subclassing myRecords_Students_Emergency, which holds the fields and click handlers filled in
' here. FrameworkInitialize drives the work: it calls __BuildControlTree, which picks the master
' page and registers __BuildControlContent1 as the template for the "mainContent" region. That
' builder then calls one small builder per control, in the order the controls should render. Each
' builder stores its control in the matching inherited field before returning it, so the base
' class can read and set them. Three shared fields hold per-type setup that the first constructed
' instance fills in and later instances reuse.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_emergency_aspx
        Inherits myRecords_Students_Emergency

        ''' <summary>
        ''' Set to True after the first constructor run so the shared dependency list below is built
        ''' once per type, not once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Stays Nothing; FrameworkInitialize passes it to SetStringResourcePointer with offset 0.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page's source files, kept across instances and attached to each
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The base constructor runs first, so myRecords_Students_Emergency is set up before
            ' any state here is touched.
            MyBase.New()
            ' Every instance gets the same app-relative path, whether or not the shared setup
            ' below runs.
            Me.AppRelativeVirtualPath = "~/myRecords/Students/Emergency.aspx"
            If Not myrecords_students_emergency_aspx.__initialized Then
                myrecords_students_emergency_aspx.__stringResource = Nothing
                ' VB array bounds are inclusive, so dependencies(3) gives four slots, indexes 0 to
                ' 3, one per file listed below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Students/Emergency.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/Emergency.aspx.cs"
                ' The four paths are wrapped once and reused, so an edit to the page, its master
                ' or either code file invalidates this page type.
                myrecords_students_emergency_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set only after the wrapped list is stored, so a later instance never sees the
                ' flag without the list.
                myrecords_students_emergency_aspx.__initialized = True
            End If
            ' Runs on every construction, not just the first, because it applies to the current
            ' request's server object (ScriptTimeout is in seconds).
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' The inherited field is assigned before the control is returned, so the base class
            ' can read and write the hidden value by name.
            Me.hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnContactID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Same pattern as hdnStudentID; the value rides along in the posted form, so it
            ' survives a postback.
            Me.hdnContactID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnContactID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplGuadian() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As New System.Web.UI.WebControls.HyperLink()
            ' The visible text is "Student Demography" and the href is "#", so by itself the link
            ' stays on the current page.
            Me.hplGuadian = ctrl
            ' Applies the page's stylesheet theme skin before any property is set, so the explicit
            ' values below win over the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplGuadian"
            ctrl.NavigateUrl = "#"
            ' Adding a LiteralControl child through IParserAccessor supplies the link's inner
            ' text; a HyperLink with child controls renders them instead of its Text property.
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Student Demography"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplEmergency() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As New System.Web.UI.WebControls.HyperLink()
            ' This link's text is "Guadian Info", set below.
            Me.hplEmergency = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplEmergency"
            ctrl.NavigateUrl = "#"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Guadian Info"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplHealthStatus() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As New System.Web.UI.WebControls.HyperLink()
            Me.hplHealthStatus = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplHealthStatus"
            ctrl.NavigateUrl = "#"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Health Status"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplPhoto() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As New System.Web.UI.WebControls.HyperLink()
            Me.hplPhoto = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplPhoto"
            ctrl.NavigateUrl = "#"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Photo"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlNav() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            ' The panel wraps a one-row table that holds the four links, separated by "|" cells.
            Me.pnlNav = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlNav"
            Dim parser As System.Web.UI.IParserAccessor = CType(ctrl, System.Web.UI.IParserAccessor)
            ' Literals and links are added in strict alternation; the order of AddParsedSubObject
            ' calls is the render order, so moving a call moves that markup.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <table class=""adminlist""><thead>" & vbCrLf & "                    <tr>" & vbCrLf & "                    <td>"))
            Dim guardianLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhplGuadian()
            ' Each link goes into the panel's child list right after the literal that opens its
            ' table cell, so the cell tags stay balanced.
            parser.AddParsedSubObject(guardianLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>|</td>" & vbCrLf & "                    <td>"))
            Dim emergencyLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhplEmergency()
            parser.AddParsedSubObject(emergencyLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>|</td>" & vbCrLf & "                    <td>"))
            Dim healthLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhplHealthStatus()
            parser.AddParsedSubObject(healthLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>|</td>" & vbCrLf & "                    <td>"))
            Dim photoLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhplPhoto()
            parser.AddParsedSubObject(photoLink)
            ' Closes the last cell, row, head and table; removing it would leave the table open
            ' inside the panel.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>               " & vbCrLf & "                    </tr>                " & vbCrLf & "          </thead>" & vbCrLf & "       </table>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpTitle() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            Me.drpTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpTitle"
            ' Both text and value come from the "Title" column when bound, so SelectedValue and
            ' the displayed text are the same string.
            ctrl.DataValueField = "Title"
            ctrl.DataTextField = "Title"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtContactName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtContactName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtContactName"
            ' Fixed width of 384 pixels, set in code, not through the skin.
            ctrl.Width = New System.Web.UI.WebControls.Unit(384.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPhone() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtPhone = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPhone"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCountry() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            Me.drpCountry = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCountry"
            ' Shows the "Country" column but posts "CountryID" as the value, so SelectedValue is
            ' the ID, not the name.
            ctrl.DataTextField = "Country"
            ctrl.DataValueField = "CountryID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtNotes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNotes"
            ' MultiLine renders a textarea; the 36-pixel height below sets its box size and does
            ' not limit input length.
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Height = New System.Web.UI.WebControls.Unit(36.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrev() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnPrev = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPrev"
            ' The button reads "Previous" and its click goes to the inherited btnPrev_Click.
            ctrl.Text = "Previous"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf Me.btnPrev_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnSubmit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmit"
            ' The button reads "Next" though it is named btnSubmit; its click goes to the
            ' inherited btnSubmit_Click, so changing the text does not change the behavior.
            ctrl.Text = "Next"
            ctrl.CssClass = "button"
            ' Handlers are attached while the tree is built, before the postback event stage, so a
            ' click on a postback reaches btnSubmit_Click.
            AddHandler ctrl.Click, AddressOf Me.btnSubmit_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            ' The two hidden ID fields come first, ahead of the navigation panel and the form
            ' table, so they are in the form whatever the layout below does.
            Dim studentIdField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIdField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim contactIdField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnContactID()
            parser.AddParsedSubObject(contactIdField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "       "))
            Dim navPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlNav()
            parser.AddParsedSubObject(navPanel)
            ' Opens the form table; the rows below use a label cell plus cells spanning up to four
            ' more columns, matching the colspan of 5 on the button row.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""componentheading"">Emergency Contact Info</div>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Contact Title:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
            Dim titleList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpTitle()
            parser.AddParsedSubObject(titleList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Contact Name:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
            Dim contactNameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtContactName()
            parser.AddParsedSubObject(contactNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Phone:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim phoneBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPhone()
            parser.AddParsedSubObject(phoneBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>&nbsp;</td>" & vbCrLf & "            <td colspan=""2"">&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Email:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim emailBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>&nbsp;</td>" & vbCrLf & "            <td colspan=""2"">&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Country:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim countryList As System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpCountry()
            parser.AddParsedSubObject(countryList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td colspan=""2"">&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Notes:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
            Dim notesBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            ' Opens the button row; Previous and Next share one centered cell, separated only by
            ' whitespace.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""center"" colspan=""5"">" & vbCrLf & "            "))
            Dim prevButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnPrev()
            parser.AddParsedSubObject(prevButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim submitButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            ' Closes the table; without it, markup from the master page after the content region
            ' would land inside the table.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_emergency_aspx)
            ' Set during tree building so the master is known before the page's PreInit stage
            ' ends, after which a master file can no longer be set.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "myRecords: Add Student Emergency"
            ' Culture is set before any content is built, so controls created afterward see the
            ' request's culture.
            Me.InitializeCulture()
            ' Registers the builder under the name "mainContent"; the master's placeholder with
            ' that ID calls it later, and a name mismatch throws an error when the master is
            ' applied.
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
            ' With a master page, only whitespace literals may sit outside content regions; this
            ' pair of line breaks is the text that follows the Content block.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base setup runs first, before the string resource pointer, tree build, dependencies
            ' and validation below.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(myrecords_students_emergency_aspx.__stringResource, 0)
            ' Builds the controls and registers the content template; the inherited fields are
            ' filled in only after this call.
            Me.__BuildControlTree(Me)
            ' Attaches the wrapped list built in the constructor, which must have run first, as it
            ' always does before FrameworkInitialize.
            Me.AddWrappedFileDependencies(myrecords_students_emergency_aspx.__fileDependencies)
            ' Turns on request validation, so reading the posted form, query string or cookies
            ' afterward throws if a value looks like markup.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant, not a value computed at run time.
            Return -720159636
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the context straight to the base handler, which runs the full page lifecycle,
            ' so FrameworkInitialize above runs inside this call.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for an emergency contact entry page that runs inside the iRecord master
' page. FrameworkInitialize calls __BuildControlTree, which sets the master page and title and
' registers __BuildControlContent1 as the template for the master's mainContent placeholder. When
' that template runs, it calls the builder methods in page order. Each builder creates one
' control, stores it in the matching field inherited from myRecords_Teacher_Emergency, and returns
' it to be appended between literal HTML fragments. Both buttons are wired to click handlers in
' that base class. The Shared file dependency list is built by the first instance and reused by
' every later one.
Namespace ASP
    ''' <summary>
    ''' Implements IHttpHandler so ASP.NET can hand requests to this class directly. The base page
    ''' class holds the control fields and event handlers that the builders below fill and wire.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_emergency_aspx
        Inherits myRecords_Teacher_Emergency
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set after the first constructor run so that later instances skip rebuilding the
        ''' dependency list. Because it is Shared, it lasts as long as the application domain.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped list from GetWrappedFileDependencies. FrameworkInitialize registers it
        ''' on every instance, so it must already be filled by then, and the constructor does that.
        ''' </summary>
        Private Shared fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Teacher/Emergency.aspx"
            If Not initialized Then
                ' Dim dependencies(3) gives four slots, indices 0 to 3: the page, the master page
                ' and the two code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/Emergency.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Teacher/Emergency.aspx.cs"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' This sits outside the If, so every new instance sets the script timeout again.
            ' Server.ScriptTimeout is counted in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As System.Web.UI.WebControls.HiddenField
            Dim control As New System.Web.UI.WebControls.HiddenField()
            ' Each builder assigns the new control to its field before returning it. That way the
            ' base class's handlers can reach the control through the field, for example
            ' hdnStudentID.Value, once the tree exists.
            hdnStudentID = control
            control.TemplateControl = Me
            control.ID = "hdnStudentID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnContactID() As System.Web.UI.WebControls.HiddenField
            Dim control As New System.Web.UI.WebControls.HiddenField()
            hdnContactID = control
            control.TemplateControl = Me
            control.ID = "hdnContactID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplGuadian() As System.Web.UI.WebControls.HyperLink
            Dim control As New System.Web.UI.WebControls.HyperLink()
            hplGuadian = control
            ' ApplyStyleSheetSkin applies any StyleSheetTheme skin for HyperLink first, so the
            ' explicit property values set after it win over the skin.
            control.ApplyStyleSheetSkin(Me)
            control.ID = "hplGuadian"
            ' A NavigateUrl of # keeps the browser on the current page when the link is clicked.
            control.NavigateUrl = "#"
            Dim parser As System.Web.UI.IParserAccessor = control
            ' With no Text property set, the HyperLink renders its parsed child, so this literal
            ' becomes the visible link text.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Staff Demography"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplPhoto() As System.Web.UI.WebControls.HyperLink
            Dim control As New System.Web.UI.WebControls.HyperLink()
            hplPhoto = control
            control.ApplyStyleSheetSkin(Me)
            control.ID = "hplPhoto"
            control.NavigateUrl = "#"
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Photo"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlNav() As System.Web.UI.WebControls.Panel
            Dim control As New System.Web.UI.WebControls.Panel()
            pnlNav = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "pnlNav"
            Dim parser As System.Web.UI.IParserAccessor = control
            ' The panel's children alternate literal HTML with the two links, producing a one-row
            ' table that reads Staff Demography | Photo.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist""><thead>" & vbCrLf & "                <tr>" & vbCrLf & "                <td>"))
            Dim guardianLink As System.Web.UI.WebControls.HyperLink = __BuildControlhplGuadian()
            parser.AddParsedSubObject(guardianLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                <td>|</td>                " & vbCrLf & "                <td>"))
            Dim photoLink As System.Web.UI.WebControls.HyperLink = __BuildControlhplPhoto()
            parser.AddParsedSubObject(photoLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>               " & vbCrLf & "                </tr>                " & vbCrLf & "      </thead>" & vbCrLf & "   </table>" & vbCrLf & "   <p>&nbsp;</p>" & vbCrLf & "    "))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpTitle() As System.Web.UI.WebControls.DropDownList
            Dim control As New System.Web.UI.WebControls.DropDownList()
            drpTitle = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "drpTitle"
            ' Title serves as both text and value, so once the list is data-bound, SelectedValue
            ' is the title string itself.
            control.DataValueField = "Title"
            control.DataTextField = "Title"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtContactName() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtContactName = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtContactName"
            ' A Unit of 384.0 in pixels renders as a width of 384px on the input.
            control.Width = New System.Web.UI.WebControls.Unit(384.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPhone() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtPhone = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtPhone"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtEmail = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtEmail"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCountry() As System.Web.UI.WebControls.DropDownList
            Dim control As New System.Web.UI.WebControls.DropDownList()
            drpCountry = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "drpCountry"
            ' The list shows the Country column but posts back CountryID. After binding,
            ' SelectedValue is the ID and SelectedItem.Text is the name.
            control.DataTextField = "Country"
            control.DataValueField = "CountryID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtNotes = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtNotes"
            ' MultiLine makes the box render as a textarea rather than a single-line input.
            control.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            control.Height = New System.Web.UI.WebControls.Unit(36.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrev() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnPrev = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnPrev"
            control.Text = "Previous"
            control.CssClass = "button"
            ' AddHandler ties Click to btnPrev_Click on this instance. The handler runs during
            ' postback event processing, after the tree has been rebuilt with the same control
            ' IDs.
            AddHandler control.Click, AddressOf btnPrev_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnSubmit = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnSubmit"
            control.Text = "Next"
            control.CssClass = "button"
            ' The button labelled Next posts to btnSubmit_Click, not to any handler named after
            ' its text.
            AddHandler control.Click, AddressOf btnSubmit_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' __ctrl is the container the template is instantiated into. Children are appended
            ' through IParserAccessor in call order, and that order is the rendered order.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            ' The two hidden fields come first and render no visible output; their values still
            ' post back with the form.
            Dim studentIdField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIdField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim contactIdField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnContactID()
            parser.AddParsedSubObject(contactIdField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "       "))
            Dim navPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlNav()
            parser.AddParsedSubObject(navPanel)
            ' Each literal fragment closes the cell opened by the previous one and opens the next
            ' cell. A control must therefore stay between the same pair of fragments, or the table
            ' markup breaks.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""componentheading"">Emergency Contact Info</div>" & vbCrLf & "    <table class=""admintable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Contact Title:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
            Dim titleList As System.Web.UI.WebControls.DropDownList = __BuildControldrpTitle()
            parser.AddParsedSubObject(titleList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Contact Name:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
            Dim contactNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtContactName()
            parser.AddParsedSubObject(contactNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Phone:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim phoneBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPhone()
            parser.AddParsedSubObject(phoneBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>&nbsp;</td>" & vbCrLf & "            <td colspan=""2"">&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Email:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim emailBox As System.Web.UI.WebControls.TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>&nbsp;</td>" & vbCrLf & "            <td colspan=""2"">&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Country:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim countryList As System.Web.UI.WebControls.DropDownList = __BuildControldrpCountry()
            parser.AddParsedSubObject(countryList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td colspan=""2"">&nbsp;</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Notes:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
            Dim notesBox As System.Web.UI.WebControls.TextBox = __BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""center"" colspan=""5"">" & vbCrLf & "            "))
            ' Previous and Next share one centered cell with colspan 5, matching the widest rows
            ' above: a label cell plus colspan 4.
            Dim prevButton As System.Web.UI.WebControls.Button = __BuildControlbtnPrev()
            parser.AddParsedSubObject(prevButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim submitButton As System.Web.UI.WebControls.Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_emergency_aspx)
            ' This is set during FrameworkInitialize, ahead of PreInit, which is the latest point
            ' where ASP.NET accepts a MasterPageFile.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "myRecords: Add Student Emergency"
            Me.InitializeCulture()
            ' The content builder does not run here. It is wrapped in a template and runs when the
            ' master page instantiates mainContent, so the control fields stay Nothing until then.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' These line breaks are the page's only direct children. Everything visible renders
            ' through the master page and its content template.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base call runs first. The tree is then built, and the Shared dependencies are
            ' registered on this instance.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' ValidateInput marks Form, QueryString and Cookies for checking. Request validation
            ' then runs when the handlers first read those collections.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -232776114
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The base Page pipeline does all the work here, including the call to
            ' FrameworkInitialize that builds the tree.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

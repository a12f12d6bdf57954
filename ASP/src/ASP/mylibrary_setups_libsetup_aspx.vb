' Builds the control tree for the library setup form under the Lib.master master page. The first
' construction stores the page's file dependencies in shared fields, and FrameworkInitialize then
' builds the tree. Its mainContent template calls one factory method per input control and
' interleaves them with literal table markup, so the order of calls fixes the render order. Each
' factory assigns its new control to the matching field of the code-behind class. That is how
' Page_Load, getLibrarySettings and btnUpdate_Click in LibSetup.aspx.vb reach the hidden library
' id, the text boxes, the check box and the button.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_setups_libsetup_aspx
        Inherits myLibrary_Setups_LibSetup
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Setups/LibSetup.aspx"
            If Not __initialized Then
                ' Four slots, indices 0 to 3, one for each path assigned below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myLibrary/Setups/LibSetup.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Setups/LibSetup.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, unlike the dependency list, which is built only once.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnLibrary() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Storing the control in the code-behind field lets Page_Load write the library id
            ' read from the query string and btnUpdate_Click read it back after the postback.
            hdnLibrary = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnLibrary"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLibName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtLibName = ctrl
            ctrl.TemplateControl = Me
            ' The style sheet skin is applied before the ID, width and text are set, so the values
            ' given here override whatever the theme skin supplies.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLibName"
            ctrl.Width = New System.Web.UI.WebControls.Unit(322.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLibHours() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtLibHours = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLibHours"
            ctrl.Width = New System.Web.UI.WebControls.Unit(238.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' Default hours shown when the page opens without a LibraryID or when no stored setup
            ' is found; getLibrarySettings replaces it only on a successful load.
            ctrl.Text = "M-F 8am-9pm, Sa noon-5pm, Su 1-5pm"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLibPhone() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtLibPhone = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLibPhone"
            ctrl.Width = New System.Web.UI.WebControls.Unit(239.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' Placeholder phone number; btnUpdate_Click saves whatever is typed here as it stands,
            ' with no format check.
            ctrl.Text = "111-111-1111"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLibURL() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtLibURL = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtLibURL"
            ctrl.Width = New System.Web.UI.WebControls.Unit(239.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPurge() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPurge = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPurge"
            ctrl.Width = New System.Web.UI.WebControls.Unit(32.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' Months before bibliography history is purged; btnUpdate_Click parses this with
            ' Convert.ToInt32, so blank or non-numeric text throws before any save is tried.
            ctrl.Text = "6"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkBlock() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            chkBlock = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkBlock"
            ' Starts checked, so blocking members with fines due is the default unless stored
            ' settings are loaded over it.
            ctrl.Checked = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMaxHold() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtMaxHold = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMaxHold"
            ctrl.Width = New System.Web.UI.WebControls.Unit(31.0, System.Web.UI.WebControls.UnitType.Pixel)
            ' Maximum hold length in days, parsed with Convert.ToInt32 on update just like the
            ' purge value.
            ctrl.Text = "14"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnUpdate() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnUpdate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnUpdate"
            ctrl.Text = " Update "
            ctrl.CssClass = "button"
            ' Ties the Click event to btnUpdate_Click in the code-behind; without this line the
            ' button would post back and save nothing.
            AddHandler ctrl.Click, AddressOf btnUpdate_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Controls render in the order they are added, so each literal must carry exactly the
            ' markup that closes the previous table cell and opens the next.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            ' The hidden field carries the library id across the postback, since btnUpdate_Click
            ' reads it from here and not from the query string.
            Dim libraryField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnLibrary()
            parser.AddParsedSubObject(libraryField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""admintable"">" & vbCrLf & "  <tr>" & vbCrLf & "    <th colspan=""2"" nowrap=""nowrap"" align=""left"">" & vbCrLf & "      Edit Library Settings" & vbCrLf & "    </th>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td nowrap=""nowrap"">" & vbCrLf & "      Library Name:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "        "))
            Dim libNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtLibName()
            parser.AddParsedSubObject(libNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td nowrap=""nowrap"">" & vbCrLf & "      Library Hours:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "        "))
            Dim libHoursBox As System.Web.UI.WebControls.TextBox = __BuildControltxtLibHours()
            parser.AddParsedSubObject(libHoursBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td nowrap=""nowrap"">" & vbCrLf & "      Library Phone:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "        "))
            Dim libPhoneBox As System.Web.UI.WebControls.TextBox = __BuildControltxtLibPhone()
            parser.AddParsedSubObject(libPhoneBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td nowrap=""nowrap"">" & vbCrLf & "      Library URL:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "        "))
            Dim libUrlBox As System.Web.UI.WebControls.TextBox = __BuildControltxtLibURL()
            parser.AddParsedSubObject(libUrlBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "      Purge Bibliography History After:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "        "))
            Dim purgeBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPurge()
            parser.AddParsedSubObject(purgeBox)
            ' The unit appears only as page text; the value saved is the bare number typed into
            ' the text box.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;months" & vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td nowrap=""nowrap"">" & vbCrLf & "      Block Members When Fines Due:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "      "))
            Dim blockCheck As System.Web.UI.WebControls.CheckBox = __BuildControlchkBlock()
            parser.AddParsedSubObject(blockCheck)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "      Max. hold length:" & vbCrLf & "    </td>" & vbCrLf & "    <td valign=""top"">" & vbCrLf & "        "))
            Dim maxHoldBox As System.Web.UI.WebControls.TextBox = __BuildControltxtMaxHold()
            parser.AddParsedSubObject(maxHoldBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;days" & vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td align=""center"" colspan=""2"">" & vbCrLf & "        "))
            Dim updateButton As System.Web.UI.WebControls.Button = __BuildControlbtnUpdate()
            parser.AddParsedSubObject(updateButton)
            ' Cancel is a plain HTML button that sends the browser to Default.aspx without a
            ' postback, so nothing entered is saved.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        <input type=""button"" onclick=""self.location='Default.aspx'"" value=""Cancel"" class=""button"" />" & vbCrLf & "    </td>" & vbCrLf & "  </tr>" & vbCrLf & "</table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_setups_libsetup_aspx)
            ' The master page is set before the content templates are added, since their names
            ' must match placeholders in Lib.master.
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' Only whitespace literals sit at page level, as a page with a master page may hold
            ' nothing else outside its content templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' No string resource pointer is set here because no literal on this page is read from
            ' a resource.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Attaches the dependency list built once in the constructor, so a change to any of
            ' the four listed files causes the page to be rebuilt.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so posted values such as the text box contents are
            ' checked when first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value that ASP.NET uses to tie view state to this page type; view
            ' state posted from a page rendered with a different value fails validation.
            Return 711679683
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds nothing of its own; the base page runs the whole request life cycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

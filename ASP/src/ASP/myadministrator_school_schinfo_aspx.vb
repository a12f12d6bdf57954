' Builds the school-details form for an administrator and links each control to the protected
' field the code-behind reads. FrameworkInitialize points the page at its string resource and then
' runs BuildControlTree, which sets the master page, title and culture and registers
' BuildControlContent1 as the template for the master's "mainContent" placeholder. When that
' template is instantiated, BuildControlContent1 calls one BuildControl function per control,
' adding each between literal markup in render order. Each of those functions creates a control,
' stores it in its field, applies the skin and settings, and attaches any Click handler. The
' shared fields are filled by the first constructor and reused by every later instance.
Imports System.Runtime.CompilerServices
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class built from SchInfo.aspx on top of the code-behind class. Each control it builds
    ''' is stored in the matching protected field that the code-behind uses.
    ''' </summary>
    <CompilerGlobalScope()>
    Public Class myadministrator_school_schinfo_aspx
        Inherits myAdministrator_School_SchInfo
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These are shared by every request and filled once by the first instance. The check has
        ''' no lock, so concurrent first requests can each run the block.
        ''' </summary>
        Private Shared _initialized As Boolean
        Private Shared _stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four paths listed in the constructor. FrameworkInitialize
        ''' passes it to AddWrappedFileDependencies on every request, so all instances share one
        ''' list.
        ''' </summary>
        Private Shared _fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance rather than inside the shared block, because it is
            ' per-instance page state and not shared data.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/School/SchInfo.aspx"
            If Not _initialized Then
                _stringResource = Nothing
                ' Dim dependencies(3) makes four elements, indexes 0 to 3.
                Dim dependencies(3) As String
                ' The master page and its code file are listed with this page's own files, so a
                ' change to the master also invalidates this page.
                dependencies(0) = "~/myAdministrator/School/SchInfo.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/School/SchInfo.aspx.cs"
                ' The wrapped list is added in FrameworkInitialize, so edits to any listed file
                ' invalidate the compiled page.
                _fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                _initialized = True
            End If
            ' ScriptTimeout is in seconds and is ignored while debug compilation is on. It is set
            ' again by every new instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlhdnTheme() As HiddenField
            ' Holds the ThemeID that fillThem loads and that btnSave_Click compares with dopTheme.
            ' Unlike the visible inputs, it gets no ApplyStyleSheetSkin call.
            Dim ctl As New HiddenField()
            ' The field is assigned before any property is set, so code-behind references point at
            ' this same instance.
            hdnTheme = ctl
            ' TemplateControl ties the control to this page, so any relative URL it resolves is
            ' resolved against this page.
            ctl.TemplateControl = Me
            ' The ID must stay "hdnTheme". Posted values are matched back to the control by the
            ' name derived from it.
            ctl.ID = "hdnTheme"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtSch() As TextBox
            ' The school name box, checked by reqSch. btnSave_Click title-cases its text before
            ' storing it as Name.
            Dim ctl As New TextBox()
            txtSch = ctl
            ctl.TemplateControl = Me
            ' The skin is applied before the explicit settings below, so the width set here
            ' overrides any width in the skin.
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtSch"
            ' At 387 pixels it is wider than the other single-line boxes, which are 250 or 300.
            ctl.Width = New Unit(387.0, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlreqSch() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            reqSch = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqSch"
            ' ControlToValidate names a control by ID and must match an ID inside the same naming
            ' container.
            ctl.ControlToValidate = "txtSch"
            ctl.ToolTip = "Enter School Name"
            ctl.ErrorMessage = "School Name is Required"
            ' When the check fails, the browser moves focus to txtSch, the first invalid field in
            ' page order.
            ctl.SetFocusOnError = True
            ' Group "info" matches btnSave only. Cancel, Edit, Upload and Cancel Logo validate the
            ' default group, so empty required fields never block them.
            ctl.ValidationGroup = "info"
            ' The cast exposes AddParsedSubObject, so the "*" is added as the validator's content,
            ' the same way markup between its tags would be.
            Dim parser As IParserAccessor = ctl
            ' The "*" child is the validator's inline text. ErrorMessage is the text a validation
            ' summary would show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtAddress() As TextBox
            ' btnSave_Click upper-cases this text before storing it as Address.
            Dim ctl As New TextBox()
            txtAddress = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtAddress"
            ' MultiLine renders a textarea, so the address can span lines.
            ctl.TextMode = TextBoxMode.MultiLine
            ctl.Width = New Unit(250.0, UnitType.Pixel)
            ' Width and height are fixed in pixels, so the textarea does not grow with its
            ' content.
            ctl.Height = New Unit(39.0, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            ' Same settings as reqSch, but it checks txtAddress. It keeps its default-style ID, so
            ' code refers to it as RequiredFieldValidator1.
            Dim ctl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator1"
            ' Text made only of whitespace still fails, because the validator trims the value
            ' before comparing it with InitialValue.
            ctl.ControlToValidate = "txtAddress"
            ctl.ErrorMessage = "School Address is Required"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "info"
            ctl.ToolTip = "Enter Address"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtPresident() As TextBox
            ' Labelled "Director Name" in the markup and checked by reqHead. Its text is saved
            ' title-cased as Head.
            Dim ctl As New TextBox()
            txtPresident = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtPresident"
            ctl.Width = New Unit(300.0, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlreqHead() As RequiredFieldValidator
            ' Checks txtPresident in group "info". This is one of five required validators in that
            ' group.
            Dim ctl As New RequiredFieldValidator()
            reqHead = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqHead"
            ctl.ControlToValidate = "txtPresident"
            ctl.ErrorMessage = "Name of Head teacher is Required"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "info"
            ctl.ToolTip = "Enter Name of Head"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtPlace() As TextBox
            ' Checked by reqPlace. Its text is saved title-cased as Place.
            Dim ctl As New TextBox()
            txtPlace = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtPlace"
            ctl.Width = New Unit(250.0, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlreqPlace() As RequiredFieldValidator
            Dim ctl As New RequiredFieldValidator()
            reqPlace = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqPlace"
            ctl.ControlToValidate = "txtPlace"
            ctl.ErrorMessage = "Place Situated is Required"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "info"
            ctl.ToolTip = "Enter Place"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtEmail() As TextBox
            ' No validator checks this box, so Save accepts an empty e-mail. Its text is stored
            ' lower-cased.
            Dim ctl As New TextBox()
            txtEmail = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtEmail"
            ctl.Width = New Unit(250.0, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControldrpCountry() As DropDownList
            ' fillThem sets SelectedValue from the school's CountryID. If that ID is not among the
            ' items, the assignment throws, and fillThem's catch then runs. Name, Address and
            ' Phone are already filled by then, but Email through Theme stay empty.
            Dim ctl As New DropDownList()
            drpCountry = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "drpCountry"
            ' These names must match the columns selected by fillCombo, CountryID and Country.
            ctl.DataValueField = "CountryID"
            ctl.DataTextField = "Country"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtPhone() As TextBox
            ' No validator checks the phone number, and btnSave_Click stores it exactly as typed.
            Dim ctl As New TextBox()
            txtPhone = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtPhone"
            ctl.Width = New Unit(250.0, UnitType.Pixel)
            ' MaxLength limits typing in the browser only. Text posted to the server is not
            ' shortened.
            ctl.MaxLength = 100
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControltxtInitials() As TextBox
            ' No width is set, so the box uses its skin or the browser's default size. Its text is
            ' saved upper-cased.
            Dim ctl As New TextBox()
            txtInitials = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtInitials"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlreqIni() As RequiredFieldValidator
            ' Checks txtInitials and is the fifth required validator in group "info".
            Dim ctl As New RequiredFieldValidator()
            reqIni = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "reqIni"
            ctl.ControlToValidate = "txtInitials"
            ctl.ErrorMessage = "School Initials is Required"
            ctl.SetFocusOnError = True
            ctl.ValidationGroup = "info"
            ctl.ToolTip = "Enter School Initials"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControldopTheme() As DropDownList
            ' btnSave_Click compares its selection with hdnTheme, and a changed value makes Save
            ' redirect to Default.aspx.
            Dim ctl As New DropDownList()
            dopTheme = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopTheme"
            ' These names must match the columns selected by fillCombo, ThemeID and Theme.
            ctl.DataValueField = "ThemeID"
            ctl.DataTextField = "Theme"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControllblMsg() As Literal
            ' As a Literal, it renders only its Text with no surrounding element. btnLoad_Click
            ' sets it when a logo cannot be saved.
            Dim ctl As New Literal()
            lblMsg = ctl
            ctl.TemplateControl = Me
            ctl.ID = "lblMsg"
            ' With view state off, a message shows only on the postback that sets it and is gone
            ' on the next one.
            ctl.EnableViewState = False
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlbtnSave() As Button
            ' The only control in group "info" that posts back. Its click first runs the five
            ' required validators of that group in the browser.
            Dim ctl As New Button()
            btnSave = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnSave"
            ctl.Text = "Save"
            ctl.CssClass = "button"
            ctl.ValidationGroup = "info"
            ' Click handlers are attached here because the code-behind handlers have no Handles
            ' clause. Renaming a handler must be matched here.
            AddHandler ctl.Click, AddressOf btnSave_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlbtnCancel() As Button
            ' Has no ValidationGroup, and no validator sits in the default group, so Cancel always
            ' posts back and btnCancel_Click redirects to Default.aspx.
            Dim ctl As New Button()
            btnCancel = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnCancel"
            ctl.Text = "Cancel"
            ctl.CssClass = "button"
            AddHandler ctl.Click, AddressOf btnCancel_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlimgLogo() As Image
            ' fillThem, btnCanLogo_Click and btnLoad_Click set ImageUrl. It points either to the
            ' placeholder image or to ShowLogo.aspx, which writes the stored logo bytes.
            Dim ctl As New Image()
            imgLogo = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "imgLogo"
            ctl.Visible = True
            ctl.AlternateText = "School Logo"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlbtnEdit() As LinkButton
            ' No Text is set here. fillThem supplies "Set Logo" or "Change Logo" on the first
            ' request, and view state keeps it on postbacks.
            Dim ctl As New LinkButton()
            btnEdit = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnEdit"
            AddHandler ctl.Click, AddressOf btnEdit_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControllogoUpload() As FileUpload
            Dim ctl As New FileUpload()
            logoUpload = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "logoUpload"
            ' The upload controls start hidden. btnEdit_Click shows them, and view state keeps
            ' them visible across postbacks until a handler hides them again.
            ctl.Visible = False
            ' The width is fixed at 220 pixels, matching the cell's style, which is also fixed in
            ' pixels.
            ctl.Width = New Unit(220.0, UnitType.Pixel)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlbtnLoad() As Button
            ' Hidden until btnEdit_Click shows it. Its handler saves the chosen file through
            ' LoadSchoolLogo and hides the three upload controls on success.
            Dim ctl As New Button()
            btnLoad = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnLoad"
            ctl.Text = "Upload"
            ctl.Visible = False
            ctl.CssClass = "button"
            AddHandler ctl.Click, AddressOf btnLoad_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlbtnCanLogo() As Button
            ' Hides the upload controls without saving anything and points the image back at
            ' ShowLogo.aspx.
            Dim ctl As New Button()
            btnCanLogo = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnCanLogo"
            ctl.Text = "Cancel"
            ctl.Visible = False
            ctl.CssClass = "button"
            AddHandler ctl.Click, AddressOf btnCanLogo_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlContent1(ByVal ctrl As Control)
            ' ctrl is the container passed in when the "mainContent" template is instantiated.
            ' Every control and literal below becomes its child.
            Dim parser As IParserAccessor = ctrl
            ' Builds the content for the "mainContent" placeholder. The order of
            ' AddParsedSubObject calls is the render order, so markup and controls must stay in
            ' this sequence.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim themeField As HiddenField = BuildControlhdnTheme()
            parser.AddParsedSubObject(themeField)
            ' Each table row pairs a label cell with a cell holding the input and its validator. A
            ' row's opening and closing tags are therefore split across the literals around those
            ' controls.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>School:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim schoolBox As TextBox = BuildControltxtSch()
            parser.AddParsedSubObject(schoolBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim schoolValidator As RequiredFieldValidator = BuildControlreqSch()
            parser.AddParsedSubObject(schoolValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Address:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim addressBox As TextBox = BuildControltxtAddress()
            parser.AddParsedSubObject(addressBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim addressValidator As RequiredFieldValidator = BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(addressValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Director Name:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim presidentBox As TextBox = BuildControltxtPresident()
            parser.AddParsedSubObject(presidentBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim headValidator As RequiredFieldValidator = BuildControlreqHead()
            parser.AddParsedSubObject(headValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Place:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim placeBox As TextBox = BuildControltxtPlace()
            parser.AddParsedSubObject(placeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim placeValidator As RequiredFieldValidator = BuildControlreqPlace()
            parser.AddParsedSubObject(placeValidator)
            ' The Email and Phone rows put the box directly inside the cell with no whitespace and
            ' no validator.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Email:</td>" & vbCrLf & "            <td>"))
            Dim emailBox As TextBox = BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Country:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim countryList As DropDownList = BuildControldrpCountry()
            parser.AddParsedSubObject(countryList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Phone No:</td>" & vbCrLf & "            <td>"))
            Dim phoneBox As TextBox = BuildControltxtPhone()
            parser.AddParsedSubObject(phoneBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Initials:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim initialsBox As TextBox = BuildControltxtInitials()
            parser.AddParsedSubObject(initialsBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim initialsValidator As RequiredFieldValidator = BuildControlreqIni()
            parser.AddParsedSubObject(initialsValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Theme:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim themeList As DropDownList = BuildControldopTheme()
            parser.AddParsedSubObject(themeList)
            ' The message row spans both columns, so lblMsg's text appears on its own line above
            ' Save and Cancel.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "               <tr>" & vbCrLf & "            <td colspan=""2"">"))
            Dim messageLiteral As Literal = BuildControllblMsg()
            parser.AddParsedSubObject(messageLiteral)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim saveButton As Button = BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim cancelButton As Button = BuildControlbtnCancel()
            parser.AddParsedSubObject(cancelButton)
            ' This markup is read from the page's string resource by offset and length. It works
            ' only after SetStringResourcePointer has run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(21551, 543, True))
            Dim logoImage As Image = BuildControlimgLogo()
            parser.AddParsedSubObject(logoImage)
            ' This block starts at 22094, which is 21551 plus 543, so it continues the resource
            ' right where the previous block ended.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(22094, 429, True))
            Dim editButton As LinkButton = BuildControlbtnEdit()
            parser.AddParsedSubObject(editButton)
            ' Starts the row that holds the hidden upload controls. The file box sits in a fixed
            ' 221-pixel cell and the two buttons in the next cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td style=""width: 221px"">" & vbCrLf & "                "))
            Dim uploadControl As FileUpload = BuildControllogoUpload()
            parser.AddParsedSubObject(uploadControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                "))
            Dim loadButton As Button = BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim cancelLogoButton As Button = BuildControlbtnCanLogo()
            parser.AddParsedSubObject(cancelLogoButton)
            ' Closes the table that the first literal opened after hdnTheme.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "     </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As myadministrator_school_schinfo_aspx)
            ' Keeps the browser's scroll position when the Edit, Upload or Save buttons post back.
            ctrl.MaintainScrollPositionOnPostBack = True
            ' A master page can be chosen only up to PreInit. Setting it here, during
            ' FrameworkInitialize, meets that rule.
            ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            ctrl.Title = "VelveRia : School Setup Info"
            ' Runs the culture hook before any content exists, so a culture chosen by an override
            ' applies to all text built afterwards.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iAdmin.master, or the page fails
            ' to load.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            ' Only whitespace is added to the page itself. On a page with a master, content
            ' outside the content regions must be whitespace.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first. The string resource pointer, control tree, dependencies
            ' and input validation then follow in that order.
            MyBase.FrameworkInitialize()
            ' Must run before BuildControlTree, because the resource-based literals read from this
            ' pointer while the tree is built.
            MyBase.SetStringResourcePointer(_stringResource, 0)
            BuildControlTree(Me)
            ' Adds the shared list to this request's dependencies, so the page is rebuilt when any
            ' of the four files changes.
            MyBase.AddWrappedFileDependencies(_fileDependencies)
            ' Turns on request validation. Reading form values that look like markup then throws
            ' HttpRequestValidationException.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1177667595
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

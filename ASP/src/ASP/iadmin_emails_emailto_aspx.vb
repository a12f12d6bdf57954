' Builds the admin page for choosing default reception email addresses by account type. The page
' is a master-page form with an account type dropdown, two email text boxes, a multi-line
' description and a Save button. The constructor records the page path and, once per application
' domain, wraps the four files the page depends on. FrameworkInitialize then builds the control
' tree, registers those dependencies and turns on request validation. The controls are built into
' two content templates keyed to the master's placeholders, stored in inherited fields and wired
' to the inherited SelectedIndexChanged and Click handlers.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class iadmin_emails_emailto_aspx
        Inherits iAdmin_Emails_EmailTo

        ''' <summary>
        ''' Shared by all instances: set once the first constructor has filled __fileDependencies,
        ''' so later instances skip rebuilding the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped list from GetWrappedFileDependencies; FrameworkInitialize hands this
        ''' same object to AddWrappedFileDependencies for every page instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Assigned on every new instance, before the one-time block, because each page object
            ' needs its own path set.
            MyBase.AppRelativeVirtualPath = "~/iAdmin/Emails/EmailTo.aspx"
            If Not __initialized Then
                ' An upper bound of 3 gives four slots, indexes 0 to 3: the page markup, the
                ' master page and its code file, and the page code file.
                Dim dependencies(3) As String
                dependencies(0) = "~/iAdmin/Emails/EmailTo.aspx"
                dependencies(1) = "~/iAdmin/Admin.master"
                dependencies(2) = "~/iAdmin/Admin.master.vb"
                dependencies(3) = "~/iAdmin/Emails/EmailTo.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is assigned on every construction, outside the
            ' one-time block, so each request for this page gets this limit.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The head placeholder receives only a line break and nothing else.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' No Value is set, so the item reports its Text as its value; leaving this entry
            ' chosen gives SelectedValue "-Select-".
            item.Text = "-Select-"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Error Email"
            ' SelectedValue returns Value, not Text: picking "Error Email" yields "err".
            item.Value = "err"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Sales Mail"
            item.Value = "sales"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            ' The order of Add calls is the on-screen order, so the placeholder sits at index 0
            ' and is the item selected by default.
            Dim selectItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(selectItem)
            Dim errorItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(errorItem)
            Dim salesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control5()
            __ctrl.Add(salesItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopAccountType() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            ' The new control goes into the inherited field before it is configured, so the
            ' handlers work on the same instance the page renders.
            dopAccountType = ctrl
            ctrl.TemplateControl = Me
            ' The page's style-sheet theme skin is applied before the properties below are set, so
            ' those explicit values override the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopAccountType"
            ' AutoPostBack makes each change of selection submit the form at once, which raises
            ' SelectedIndexChanged on the server.
            ctrl.AutoPostBack = True
            __BuildControl__control2(ctrl.Items)
            ' The handler runs in the postback's event stage, after the posted selection has been
            ' loaded into the dropdown.
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopAccountType_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            ' Both email boxes use the same fixed width of 251 pixels.
            ctrl.Width = New System.Web.UI.WebControls.Unit(251.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtInstEmail() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtInstEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtInstEmail"
            ctrl.Width = New System.Web.UI.WebControls.Unit(251.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDescribe() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtDescribe = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDescribe"
            ' MultiLine renders a textarea, and Columns sets its visible width in characters.
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Columns = 40
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ' Clicking Save posts the form back and runs btnSave_Click on the server.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Table markup is added as literal controls between the server controls, so the order
            ' of these calls is the rendered order of the form.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf &
                "    <table class=""adminlist"">" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <th colspan=""3"">" & vbCrLf &
                "                Setup Default iCampus Reception Emails" & vbCrLf &
                "            </th>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td>Account Type:</td>" & vbCrLf &
                "            <td>" & vbCrLf &
                "                "))
            Dim accountType As System.Web.UI.WebControls.DropDownList = __BuildControldopAccountType()
            parser.AddParsedSubObject(accountType)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf &
                "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td>Valbeto Email:</td>" & vbCrLf &
                "            <td>" & vbCrLf &
                "                "))
            Dim email As System.Web.UI.WebControls.TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(email)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf &
                "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td>Institution Email:</td>" & vbCrLf &
                "            <td>" & vbCrLf &
                "                "))
            Dim instEmail As System.Web.UI.WebControls.TextBox = __BuildControltxtInstEmail()
            parser.AddParsedSubObject(instEmail)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf &
                "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td>Description:</td>" & vbCrLf &
                "            <td>" & vbCrLf &
                "                "))
            Dim describe As System.Web.UI.WebControls.TextBox = __BuildControltxtDescribe()
            parser.AddParsedSubObject(describe)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf &
                "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td colspan=""2"" align=""right"">" & vbCrLf &
                "                "))
            Dim save As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(save)
            ' Cancel is a plain HTML button that navigates in the browser to the parent
            ' Default.aspx without posting back, so no server code runs for it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf &
                "                <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" />" & vbCrLf &
                "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As iadmin_emails_emailto_aspx)
            ' MasterPageFile is set during framework initialization, early enough for the master
            ' page to be applied to this page.
            __ctrl.MasterPageFile = "~/iAdmin/Admin.master"
            __ctrl.Title = "velveRia: Email Addresses"
            Me.InitializeCulture()
            ' Each key must match a ContentPlaceHolder ID in Admin.master, and each template is
            ' instantiated into its placeholder when the master builds its controls.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first, then the tree is built and the dependencies are
            ' registered. Request validation is switched on last, so posted form, query string and
            ' cookie values are checked when they are read.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -360440260
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

' Builds the page where a user enters a signature title, uploads and previews a signature image,
' picks whether it shows on a bill, and adds a description. The page code this class inherits from
' owns the control fields and the click handlers. The constructor fills three shared fields once,
' and FrameworkInitialize then calls __BuildControlTree, which sets the master page and registers
' two content templates. Each __BuildControl function creates one control, stores it in the
' inherited field, binds it to this page, applies the skin and sets its properties. The two
' content builders add literal HTML and those controls in document order, so the rendered markup
' follows the table layout.
Option Strict On
Option Explicit On

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_finsignatures_aspx
        Inherits Global.myFinance_Setups_FinSignatures
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page, so the resource and dependency setup in the
        ''' constructor runs only while this is still False, normally once for the first request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource read during first construction; FrameworkInitialize gives it
        ''' to each page instance at offset 0.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths, built once and attached to every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The path is set before the shared setup so that ReadStringResource and
            ' GetWrappedFileDependencies run against this page's location.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/FinSignatures.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' In VB the bound 3 is the last index, so the array has four slots, 0 through 3,
                ' matching the four assignments below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/FinSignatures.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Setups/FinSignatures.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields are filled, so later instances
                ' skip straight to the timeout line.
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is set on every construction, not just the first, so
            ' each request gets 30000000 seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim control As New System.Web.UI.WebControls.HiddenField()
            ' Assigning the inherited field before returning lets the handler code read
            ' hdnID.Value on postback without a FindControl lookup.
            hdnID = control
            ' TemplateControl ties the control to this page, which resolves relative paths and
            ' event wiring.
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ID = "hdnID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim hiddenId As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            lbTable = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            ' The skin is applied before the explicit property sets that follow, so values such as
            ' Text and ID set here win over any skin values.
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "lbTable"
            control.Text = "Setup Signature on Bill"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            lblinform = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "lblinform"
            control.Text = "Columns marked (*) are Required"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTitle() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtTitle = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "txtTitle"
            ' The R suffix makes 250 a Double, which the Unit constructor takes along with the
            ' pixel unit type.
            control.Width = New System.Web.UI.WebControls.Unit(250.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlprogidReq() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim control As New System.Web.UI.WebControls.RequiredFieldValidator()
            progidReq = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "progidReq"
            ' ControlToValidate names the text box by its ID string, so renaming txtTitle means
            ' changing this value too.
            control.ControlToValidate = "txtTitle"
            control.ErrorMessage = "signature title required."
            control.ToolTip = "Signature title is required."
            ' Only btnSave shares the AddTemplate group. Upload and Clear set no group, so
            ' clicking them does not require a title.
            control.ValidationGroup = "AddTemplate"
            Dim parser As System.Web.UI.IParserAccessor = control
            ' The "*" child literal becomes the validator's inline text. ErrorMessage is kept for
            ' any validation summary.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlimgPreview() As System.Web.UI.WebControls.Image
            Dim control As New System.Web.UI.WebControls.Image()
            ' No ImageUrl is set here, so the preview renders empty until other code assigns one.
            imgPreview = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "imgPreview"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfupmain() As System.Web.UI.WebControls.FileUpload
            Dim control As New System.Web.UI.WebControls.FileUpload()
            fupmain = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "fupmain"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnUpload() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnUpload = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "btnUpload"
            control.Text = "Upload"
            control.Width = New System.Web.UI.WebControls.Unit(57.0R, System.Web.UI.WebControls.UnitType.Pixel)
            control.CssClass = "button"
            ' Click is bound to btnUpload_Click in the inherited class; the postback from this
            ' button raises it during event handling.
            AddHandler control.Click, AddressOf btnUpload_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnClear = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "btnClear"
            control.Text = "Clear"
            control.CssClass = "button"
            AddHandler control.Click, AddressOf btnClear_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            Label2 = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "Label2"
            control.Text = "Show on Bill?:"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' With value "true" selected by default, radBill.SelectedValue is "true" on first
            ' load. Both values are strings that Boolean.Parse accepts.
            item.Text = "Yes"
            item.Value = "true"
            item.Selected = True
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "No"
            item.Value = "false"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradBill() As System.Web.UI.WebControls.RadioButtonList
            Dim control As New System.Web.UI.WebControls.RadioButtonList()
            radBill = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "radBill"
            control.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ' The shared collection builder fills Items on the real list, so both items belong to
            ' radBill.
            __BuildControl__control2(control.Items)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtNotes = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "txtNotes"
            control.Height = New System.Web.UI.WebControls.Unit(77.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' MultiLine renders a textarea, so the 77 by 348 pixel size sets the box area rather
            ' than a single line.
            control.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            control.Width = New System.Web.UI.WebControls.Unit(348.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnSave = control
            control.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
            control.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))
            control.ID = "btnSave"
            ' The spaces around Save are part of the Text and pad the rendered button caption.
            control.Text = " Save "
            control.ValidationGroup = "AddTemplate"
            control.CssClass = "button"
            ' Validation for AddTemplate runs before btnSave_Click. An empty title stops the
            ' postback on the client when script is on, and otherwise leaves Page.IsValid False
            ' for the handler.
            AddHandler control.Click, AddressOf btnSave_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Opens the table with class newadmin and a header row whose cell is filled by
            ' lbTable.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "     <table class=""newadmin"">" & vbCrLf & "     <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            ' Closes the header and starts the Title row, whose second cell holds the text box and
            ' its validator.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Title</td>" & vbCrLf & "            <td>"))
            Dim titleBox As System.Web.UI.WebControls.TextBox = __BuildControltxtTitle()
            parser.AddParsedSubObject(titleBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim titleValidator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlprogidReq()
            parser.AddParsedSubObject(titleValidator)
            ' The preview image, file picker, Upload and Clear buttons share one cell, in that
            ' order.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>           " & vbCrLf & "        <tr>" & vbCrLf & "            <td>Preview Signature</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim previewImage As System.Web.UI.WebControls.Image = __BuildControlimgPreview()
            parser.AddParsedSubObject(previewImage)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim fileUpload As System.Web.UI.WebControls.FileUpload = __BuildControlfupmain()
            parser.AddParsedSubObject(fileUpload)
            ' The non-breaking space separates the file picker from the Upload button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "&nbsp;" & vbCrLf & "                "))
            Dim uploadButton As System.Web.UI.WebControls.Button = __BuildControlbtnUpload()
            parser.AddParsedSubObject(uploadButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim clearButton As System.Web.UI.WebControls.Button = __BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>      " & vbCrLf & "        " & vbCrLf & "        <tr>" & vbCrLf & "                <td>"))
            Dim billLabel As System.Web.UI.WebControls.Label = __BuildControlLabel2()
            parser.AddParsedSubObject(billLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim billList As System.Web.UI.WebControls.RadioButtonList = __BuildControlradBill()
            parser.AddParsedSubObject(billList)
            ' The bill choice row uses Label2 as its caption, and the Description row follows it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>  " & vbCrLf & "        <tr>" & vbCrLf & "            <td>Description</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim notesBox As System.Web.UI.WebControls.TextBox = __BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""right"" colspan=""2"">" & vbCrLf & "                "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML that navigates on the client to Default.aspx, so it posts
            ' nothing back and triggers no server handler or validation.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" Class=""button""/>" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <br />" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_finsignatures_aspx)
            ' Scroll position is restored after postbacks such as Upload, so the user stays at the
            ' same place in the form.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The master page must be set before the page's PreInit ends. Setting it while the
            ' tree is built meets that rule.
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is set up before the content templates are added and before any control is
            ' created.
            Me.InitializeCulture()
            ' The names headContent and mainContent must match ContentPlaceHolder IDs in
            ' Finance.master. The builders run only when the master instantiates those
            ' placeholders.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            ' Only whitespace literals go straight on the page. All visible content comes through
            ' the two templates above.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base setup runs first so the page has its control collection before the string
            ' resource pointer and tree are applied.
            MyBase.FrameworkInitialize()
            ' Passes the shared resource with offset 0 so literals stored there can be written
            ' from it when rendering.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' Building the tree here, in FrameworkInitialize, means all controls and templates
            ' exist before Init and before postback data is loaded.
            __BuildControlTree(Me)
            ' Attaching the shared dependency list ties this page to the four listed files.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns the same constant for every instance of this type.
            Return -1323973193
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the context straight to the base page pipeline, which calls
            ' FrameworkInitialize and then runs the page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

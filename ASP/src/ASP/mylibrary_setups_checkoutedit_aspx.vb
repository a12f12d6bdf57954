' Builds and serves a page for editing checkout and renewal limits tied to a material type and
' member classification, placed inside the master page Lib.master. The constructor records the
' page's file dependencies once per application domain in shared fields. FrameworkInitialize then
' builds the control tree, attaches those dependencies and turns on request validation.
' __BuildControlTree sets the master page and registers two content templates, and the mainContent
' template calls the per-control builders in markup order with literal HTML between them, so each
' label, text box and button sits in its table cell. Each builder stores its control in the
' inherited field of the same name, which lets the base class reach it.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_setups_checkoutedit_aspx
        Inherits myLibrary_Setups_CheckoutEdit
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True after the first construction, so the shared dependency list below is built
        ''' only once rather than on every request.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths; FrameworkInitialize passes it to
        ''' the base page on every request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance before anything else, because the base page resolves
            ' app-relative paths from this virtual path.
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Setups/CheckoutEdit.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) declares indexes 0 through 3, so the array holds exactly the
                ' four paths assigned below: the page, the master page and the code file of each.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Setups/CheckoutEdit.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Setups/CheckoutEdit.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs for every instance, outside the once-only block above; ScriptTimeout is counted
            ' in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives only a line break, so the page adds nothing else to the
            ' master's head placeholder.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMatType() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnMatType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnMatType"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMemClass() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnMemClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnMemClass"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblMaterialType() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblMaterialType = ctrl
            ctrl.TemplateControl = Me
            ' ApplyStyleSheetSkin runs before the ID and properties below are set, so values set
            ' in the builder override any skin of the page's stylesheet theme.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblMaterialType"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblMemberClass() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblMemberClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblMemberClass"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtChkLimit() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtChkLimit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtChkLimit"
            ctrl.Width = New System.Web.UI.WebControls.Unit(42.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRenLimit() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtRenLimit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRenLimit"
            ctrl.Width = New System.Web.UI.WebControls.Unit(41.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnSubmit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmit"
            ctrl.Text = "Submit"
            ctrl.CssClass = "button"
            ' Wires the Click event to btnSubmit_Click in the base class; without this line a
            ' postback from the button would reach no handler.
            AddHandler ctrl.Click, AddressOf Me.btnSubmit_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' AddParsedSubObject appends children in call order, so the order of calls here is the
            ' rendered order. Reordering them would move controls out of the table cells that the
            ' literal strings open and close.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim matTypeField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnMatType()
            parser.AddParsedSubObject(matTypeField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim memClassField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnMemClass()
            parser.AddParsedSubObject(memClassField)
            ' Inserts a block of static markup held in the page's string resource instead of an
            ' inline string. It must open the table and the first row, because the next literal
            ' begins with </td></tr> and the last one closes </table>.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(159423, 286, True))
            Dim materialTypeLabel As System.Web.UI.WebControls.Label = __BuildControllblMaterialType()
            parser.AddParsedSubObject(materialTypeLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td> " & vbCrLf & "          </tr> " & vbCrLf & "          <tr> " & vbCrLf & "            <td> " & vbCrLf & "              Member Classification:    </td> " & vbCrLf & "            <td valign=""top""> " & vbCrLf & "              "))
            Dim memberClassLabel As System.Web.UI.WebControls.Label = __BuildControllblMemberClass()
            parser.AddParsedSubObject(memberClassLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td> " & vbCrLf & "          </tr> " & vbCrLf & "          <tr> " & vbCrLf & "            <td> " & vbCrLf & "              Checkout Limit:    </td> " & vbCrLf & "            <td valign=""top"">" & vbCrLf & "                "))
            Dim checkoutLimitBox As System.Web.UI.WebControls.TextBox = __BuildControltxtChkLimit()
            parser.AddParsedSubObject(checkoutLimitBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td> " & vbCrLf & "          </tr> " & vbCrLf & "          <tr> " & vbCrLf & "            <td> " & vbCrLf & "              Renewal Limit:    </td> " & vbCrLf & "            <td valign=""top""> " & vbCrLf & "             "))
            Dim renewalLimitBox As System.Web.UI.WebControls.TextBox = __BuildControltxtRenLimit()
            parser.AddParsedSubObject(renewalLimitBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("    " & vbCrLf & "            </td> " & vbCrLf & "          </tr> " & vbCrLf & "          <tr> " & vbCrLf & "            <td align=""center"" colspan=""2""> " & vbCrLf & "                "))
            Dim submitButton As System.Web.UI.WebControls.Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            ' Cancel is plain HTML rather than a server control. It navigates to
            ' CheckoutPriv_List.aspx in the browser with no postback, so btnSubmit_Click never
            ' runs for it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              <input type=""button"" onclick=""self.location='CheckoutPriv_List.aspx'"" value=""  Cancel  "" class=""button"" /> " & vbCrLf & "            </td> " & vbCrLf & "          </tr> " & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_setups_checkoutedit_aspx)
            ' MasterPageFile can only be set before PreInit completes, which is why it is assigned
            ' here, during FrameworkInitialize.
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The keys headContent and mainContent name ContentPlaceHolder controls in Lib.master.
            ' The master instantiates each template into the placeholder with the matching ID.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace literals are added at page level; with a master page, all visible
            ' content arrives through the two templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. Form, query string and cookie values
            ' are then checked for markup when first read, and a match raises
            ' HttpRequestValidationException.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value for this page type, the same for every instance.
            Return 1313783199
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Delegates directly to the base page, which runs the full page life cycle, including
            ' FrameworkInitialize above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

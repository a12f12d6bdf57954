' Builds the Payments page, on which a cashier looks up a student by ID and records a fee payment,
' rendered inside the mainContent region of iCash.master. The constructor gathers the file
' dependencies once; FrameworkInitialize builds the tree, attaches those dependencies and turns on
' request validation. The content template lays out four hidden ID fields, an error panel, a
' Student ID lookup row with btnFind, a details panel and a payment panel, and the three panels
' all start hidden. Two validation groups split the checks: Finder covers only the student ID for
' btnFind, and Validator covers the payment fields for btnPay. The handlers for both buttons and
' for the date picker come from the base class.
Namespace ASP

    ''' <summary>
    ''' Page class for Default.aspx. It builds the control tree that the base class
    ''' myCashier_Payments_Default works with, sets iCash.master as the master page, and wires
    ''' btnFind, btnPay and the date picker to their handlers.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mycashier_payments_default_aspx
        Inherits Global.myCashier_Payments_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of this page. The constructor fills the dependency object once,
        ''' and FrameworkInitialize attaches that same object to each new instance.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myCashier/Payments/Default.aspx"
            ' The dependency list is resolved once and kept in Shared fields, so every instance in
            ' the application domain reuses it.
            If Not __initialized Then
                ' An upper bound of 5 gives six slots, one per path below; adding a path means
                ' raising the bound.
                Dim dependencies(5) As String
                ' The list holds the page, its master, the code files named beside them and the
                ' sPassTable user control with its code file, all as application-relative paths.
                dependencies(0) = "~/myCashier/Payments/Default.aspx"
                dependencies(1) = "~/myCashier/iCash.master"
                dependencies(2) = "~/myCashier/iCash.master.cs"
                dependencies(3) = "~/myCashier/Payments/Default.aspx.cs"
                dependencies(4) = "~/Controls/sPassTable.ascx"
                dependencies(5) = "~/Controls/sPassTable.ascx.cs"
                ' A change to any listed file marks this page stale, so ASP.NET rebuilds it on the
                ' next request.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 is about 347 days. This line runs for every
            ' instance, not only the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The four hidden-field builders follow one pattern: create the control, store it in its
        ''' field, set TemplateControl and ID, then return it. Each ID must stay distinct from every
        ''' other control in the content template.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' Each builder sets the inherited field before anything else, so handlers in the base
            ' class reach the control by that field.
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ' The posted value is matched to this control by its unique ID, so renaming it means
            ' values posted from pages opened under the old name are not picked up.
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnBTermID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnBTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnBTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblError = ctrl
            ' The skin is applied before the properties below are set, so values set here override
            ' the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, the message shows only on the response that sets it and is gone
            ' after the next postback.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' A hidden panel renders nothing, including its label; code must set Visible before
            ' the error block appears.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The label's text is written inside the unordered list of this block, so any
            ' list-item markup placed in lblError.Text renders as entries of that list.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            ' The label sits between the opening and closing list markup, so its text renders
            ' inside the error block.
            Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Pay Fees for Student"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ' lblinform starts empty and sits in the header row just above the Student ID input.
            ' Unlike lblError it keeps view state, so text set on it stays across postbacks until
            ' code clears it.
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' RequiredFieldValidator2 names this box by its ID, so the ID and that validator's
            ' ControlToValidate must change together.
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "txtStudentID"
            ctrl.ErrorMessage = "Required"
            ' "Finder" is shared only with btnFind. Clicking Find therefore checks the student ID
            ' alone and skips the payment fields in group "Validator". Renaming the group on
            ' either side breaks that pairing.
            ctrl.ValidationGroup = "Finder"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The "*" is what shows beside the field; ErrorMessage is the text a validation
            ' summary would list.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ctrl.ValidationGroup = "Finder"
            ctrl.CssClass = "button"
            ' The server raises Click even when the Finder group fails, so btnFind_Click learns
            ' the result only through Page.IsValid. Client-side validation normally stops an
            ' invalid postback before it is sent.
            AddHandler ctrl.Click, AddressOf Me.btnFind_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' A read-only TextBox ignores the posted value, so on postback Text comes from view
            ' state, not from the browser.
            ctrl.ReadOnly = True
            ' The name box and txtClass are both 210 pixels wide, so they line up in the details
            ' table.
            ctrl.Width = New System.Web.UI.WebControls.Unit(210.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlstdPic() As Global.Controls_sPassTable
            ' The user control is loaded from an application-relative path, and the cast throws if
            ' the loaded control's class is not Controls_sPassTable.
            Dim ctrl As Global.Controls_sPassTable = CType(LoadControl("~/Controls/sPassTable.ascx"), Global.Controls_sPassTable)
            stdPic = ctrl
            ' The user control is tied to the page before it gets its ID and is added, so its own
            ' child controls are built in time.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "stdPic"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlPic() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlPic = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlPic"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' Because stdPic sits inside pnlPic, hiding pnlPic removes only the picture, while the
            ' rest of pnlDisplay still renders.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim picture As Global.Controls_sPassTable = __BuildControlstdPic()
            parser.AddParsedSubObject(picture)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtClass() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtClass"
            ' Read-only like txtName, as are txtTerm, txtAccyear and txtBalance. Their values can
            ' come only from server code, and whatever the browser sends for them is discarded.
            ctrl.ReadOnly = True
            ctrl.Width = New System.Web.UI.WebControls.Unit(210.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTerm() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTerm"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAccyear() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtAccyear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAccyear"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBal() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblBal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBal"
            ctrl.Text = "Current Balance"
            ' This caption is bolded through the label's Font. The term and year captions get
            ' their bold from inline styles in the surrounding literals instead.
            ctrl.Font.Bold = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBalance() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtBalance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBalance"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ' Student details render nothing until code sets this panel visible.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The details table is plain markup wrapped around the server controls. The picture
            ' cell opens right after the name box and closes before the class row, which is why
            ' pnlPic is built between those literals.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""content"">" & vbCrLf & "   <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "        <td> Student Name</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim nameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            ' The picture cell spans 5 rows: name, class, term, year and balance. Adding a row to
            ' this table means updating the rowspan.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "              <td rowspan=""5"">" & vbCrLf & "                "))
            Dim picturePanel As System.Web.UI.WebControls.Panel = __BuildControlpnlPic()
            parser.AddParsedSubObject(picturePanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              </td>" & vbCrLf & "            </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Class</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim classBox As System.Web.UI.WebControls.TextBox = __BuildControltxtClass()
            parser.AddParsedSubObject(classBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td style=""font-weight: bold"">Current Term</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim termBox As System.Web.UI.WebControls.TextBox = __BuildControltxtTerm()
            parser.AddParsedSubObject(termBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "        <tr>" & vbCrLf & "        <td style=""font-weight: bold"">Current Academic Year</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim yearBox As System.Web.UI.WebControls.TextBox = __BuildControltxtAccyear()
            parser.AddParsedSubObject(yearBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim balanceLabel As System.Web.UI.WebControls.Label = __BuildControllblBal()
            parser.AddParsedSubObject(balanceLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim balanceBox As System.Web.UI.WebControls.TextBox = __BuildControltxtBalance()
            parser.AddParsedSubObject(balanceBox)
            ' These literals are children of pnlDisplay, so its Visible flag governs the whole
            ' details table and the content div together.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "    </table> " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblPSchInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPSchInfo"
            ctrl.Text = "Payment Infomation"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtAmount() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            ' The amount box is the only field watched by two validators. Both follow it in the
            ' same cell, so either asterisk appears beside the box.
            txtPmtAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtAmount"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Pixel)
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "false")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As System.Web.UI.WebControls.RangeValidator
            Dim ctrl As New System.Web.UI.WebControls.RangeValidator()
            RangeValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtPmtAmount"
            ' The range is inclusive and compared as Double, so 0 and 100000000 both pass, while
            ' -1 or 100000000.01 fail, and so does text that does not parse as a number. An empty
            ' box passes a RangeValidator, which is why RequiredFieldValidator3 also watches
            ' txtPmtAmount.
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "0"
            ctrl.Type = System.Web.UI.WebControls.ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.ErrorMessage = "Required"
            ' This check shares group Validator with the range check, so btnPay fails when the
            ' amount is empty as well as when it is out of range; for example, a blank box fails
            ' here, and 0 passes both checks.
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPaymentAs() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPaymentAs = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPaymentAs"
            ' The box defaults to "PMT OF FEES", so RequiredFieldValidator1 fails only if staff
            ' clear it.
            ctrl.Text = "PMT OF FEES"
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "txtPaymentAs"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            ' Cash is preselected, so the first render always carries a payment type.
            item.Selected = True
            item.Text = "Cash"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Cheque"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Draft"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim cashItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(cashItem)
            Dim chequeItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(chequeItem)
            Dim draftItem As System.Web.UI.WebControls.ListItem = __BuildControl__control5()
            __ctrl.Add(draftItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpPaymentType() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            drpPaymentType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpPaymentType"
            ' Items are added as Cash, Cheque, Draft, which is also their display order.
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' The payment type items set no Value, so each Value equals its Text and is never
            ' empty. This check can fail only if an item with an empty value is added to the list.
            ctrl.ControlToValidate = "drpPaymentType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpayee() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtpayee = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtpayee"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ' txtpayee starts empty, so unlike the purpose box this check fails until a payer is
            ' typed.
            ctrl.ControlToValidate = "txtpayee"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "-"
            ' The "-" entry posts an empty value, and no validator watches drpBank, so a payment
            ' can be submitted with no bank chosen.
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim emptyItem As System.Web.UI.WebControls.ListItem = __BuildControl__control7()
            __ctrl.Add(emptyItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpBank() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            drpBank = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpBank"
            ' AppendDataBoundItems keeps the "-" entry ahead of the bound banks; without it,
            ' DataBind would replace the whole list. DataTextField and DataValueField must name
            ' columns of whatever source gets bound.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "BankName"
            ctrl.DataValueField = "BankID"
            __BuildControl__control6(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpaymentVoucher() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtpaymentVoucher = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ' No validator watches the voucher box, so it may be posted empty even when the
            ' Validator group is checked.
            ctrl.ID = "txtpaymentVoucher"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Payment Date:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldbpPaymentDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            dbpPaymentDate = ctrl
            CType(ctrl, System.Web.UI.Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, System.Web.UI.Control).ID = "dbpPaymentDate"
            ' Shows the abbreviated weekday, the day without a leading zero, the full month name,
            ' and the four-digit year in parentheses.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = CType(6, BasicFrame.WebControls.DatePickerDisplayType)
            ' Every date change posts the page back and runs dbpPaymentDate_SelectionChanged,
            ' independently of btnPay.
            ctrl.AutoPostBack = True
            ' The picker sits in pnlPayment. While that panel is hidden the picker is not
            ' rendered, so no SelectionChanged postback can come from it.
            AddHandler ctrl.SelectionChanged, AddressOf Me.dbpPaymentDate_SelectionChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator6() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator6"
            ' An empty payment date fails this check, and because the check belongs to group
            ' Validator it blocks btnPay only, never btnFind.
            ctrl.ControlToValidate = "dbpPaymentDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblDateError() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            lblDateError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDateError"
            ' As with lblError, view state is off, so a date message lasts for one response only.
            ctrl.EnableViewState = False
            ' The RGB value 153, 0, 0 gives a dark red for date messages.
            ctrl.ForeColor = System.Drawing.Color.FromArgb(153, 0, 0)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPay() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnPay = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPay"
            ctrl.Text = "[ Pay ]"
            ' btnPay runs every validator in group "Validator" (amount, purpose, type, payer and
            ' date) and none from "Finder".
            ctrl.ValidationGroup = "Validator"
            ctrl.CssClass = "button"
            ' As with btnFind, Click is raised even when group Validator fails, so btnPay_Click
            ' has to consult Page.IsValid before it acts on the posted payment.
            AddHandler ctrl.Click, AddressOf Me.btnPay_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlPayment() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            ' While pnlPayment is hidden its validators are not visible, and a validator that is
            ' not visible counts as valid. Group Validator therefore passes on any postback made
            ' before the panel is shown.
            pnlPayment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlPayment"
            ' The payment form, btnPay included, is not rendered until code shows it, so a fresh
            ' page cannot post a payment.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' The payment table has a header row holding lblPSchInfo, one body row per field with
            ' that field's validators right after it, and a footer holding the Pay and Back
            ' buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist""> " & vbCrLf & "        <thead>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <th colspan=""2"">" & vbCrLf & "                            "))
            Dim infoLabel As System.Web.UI.WebControls.Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </th>" & vbCrLf & "                    </tr>" & vbCrLf & "                    </thead>          " & vbCrLf & "        <tbody>" & vbCrLf & "           <tr>" & vbCrLf & "        <td> Amount:</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim amountBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPmtAmount()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim amountRange As System.Web.UI.WebControls.RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim amountRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "               </td>" & vbCrLf & "         </tr>   " & vbCrLf & "         " & vbCrLf & "         <tr>" & vbCrLf & "         <td>Payment For:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim paymentAsBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(paymentAsBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" "))
            Dim paymentAsRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(paymentAsRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>    " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Payment Type:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim paymentTypeList As System.Web.UI.WebControls.DropDownList = __BuildControldrpPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              "))
            Dim paymentTypeRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(paymentTypeRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "         <tr>" & vbCrLf & "         <td>Paid By:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim payeeBox As System.Web.UI.WebControls.TextBox = __BuildControltxtpayee()
            parser.AddParsedSubObject(payeeBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" "))
            Dim payeeRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(payeeRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>  " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Bank:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim bankList As System.Web.UI.WebControls.DropDownList = __BuildControldrpBank()
            parser.AddParsedSubObject(bankList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "             </td>" & vbCrLf & "         </tr> " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Payment Voucher:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim voucherBox As System.Web.UI.WebControls.TextBox = __BuildControltxtpaymentVoucher()
            parser.AddParsedSubObject(voucherBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              </td>" & vbCrLf & "         </tr> " & vbCrLf & "         <tr>" & vbCrLf & "            <td>"))
            Dim dateLabel As System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim datePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbpPaymentDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim dateRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(dateRequired)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                               " & vbCrLf & "            "))
            Dim dateErrorLabel As System.Web.UI.WebControls.Label = __BuildControllblDateError()
            parser.AddParsedSubObject(dateErrorLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        " & vbCrLf & vbCrLf & "            </td>" & vbCrLf & "        </tr>          " & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>    " & vbCrLf & "          <tr><td colspan=""2"">" & vbCrLf & "              "))
            Dim payButton As System.Web.UI.WebControls.Button = __BuildControlbtnPay()
            parser.AddParsedSubObject(payButton)
            ' Back is a plain HTML button that reloads Default.aspx with a GET, so it skips
            ' validation and drops entered values and view state.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "              <input type=""button"" value=""Back""  onclick=""self.location='Default.aspx'"" class=""button"" /></td></tr>                                       " & vbCrLf & "          </tfoot>" & vbCrLf & "     </table>" & vbCrLf & "   "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The relative path climbs two levels from myCashier/Payments to the application's
            ' Scripts folder.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            ' The four hidden fields carry hdnTermID, hdnClassID, hdnBTermID and hdnStudentID
            ' values in the form itself, so they survive postbacks.
            Dim termField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim classField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim bTermField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnBTermID()
            parser.AddParsedSubObject(bTermField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim studentField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            ' The error block comes before the lookup table, so messages appear above every input.
            Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            ' The lookup table has a caption row, a message row and one input row. It is not
            ' inside any panel, so it shows in every state, unlike the panels after it.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "           " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentBox As System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentBox)
            ' The validator is added with no literal in between, so its asterisk renders right
            ' after the Student ID box.
            Dim studentRequired As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentRequired)
            ' The popup URL is absolute from the site root, so it resolves only when the
            ' application is served under /velveRia.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myCashier/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr></table>" & vbCrLf & "   "))
            ' pnlDisplay follows the lookup table and pnlPayment follows pnlDisplay. Since every
            ' panel starts hidden, a first request shows only the lookup table.
            Dim displayPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim paymentPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlPayment()
            parser.AddParsedSubObject(paymentPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mycashier_payments_default_aspx)
            ' Scroll position is restored after each postback, including the ones the date picker
            ' triggers.
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The master page file is set here, before the page's PreInit stage, so a PreInit
            ' handler could still replace it.
            __ctrl.MasterPageFile = "~/myCashier/iCash.master"
            ' This title text is applied to the master's head title, and it stays unless code
            ' changes Title.
            __ctrl.Title = "Untitled Page"
            ' Runs before the content template is registered, so any culture an override of
            ' InitializeCulture sets is already in place when the content controls are later
            ' built.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iCash.master, or the page fails
            ' to load.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' With a master page, only Content controls and whitespace may sit at the top level,
            ' so this literal must stay whitespace.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base class initializes first, then the control tree is built, then the file
            ' dependencies are attached.
            MyBase.FrameworkInitialize()
            ' This call only registers the mainContent template. The content controls themselves
            ' are created later, when the master instantiates that template into its placeholder.
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation: posted form, query string or cookie values that look
            ' like markup raise HttpRequestValidationException when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' View state is tied to this value; changing it stops view state posted from pages
            ' already open from loading.
            Return -1779281353
        End Function

        ''' <summary>
        ''' Forwards to the Page implementation, which runs the full page lifecycle for the request.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

' Builds the student payment page. It has a student ID lookup, a details panel with name, class,
' term, year, balance and a photo user control, and a payment form. FrameworkInitialize calls
' __BuildControlTree, which registers __BuildControlContent1 as the only template, for
' mainContent; that method calls the other builders in page order. Each builder stores its control
' in the inherited field of the same name, which is how btnFind_Click, btnPay_Click and
' dbpPaymentDate_SelectionChanged reach the controls. Both panels start hidden; the Finder group
' guards the lookup and the Validator group guards payment.
Option Strict On
Option Explicit On


Namespace ASP
    ''' <summary>
    ''' Inherits myFund_Students_Pay, which supplies the control fields and the three handlers
    ''' attached below. IRequiresSessionState gives each request read-write session state;
    ''' IHttpHandler is already met through Page, and ProcessRequest at the end is its entry point.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_students_pay_aspx
        Inherits Global.myFund_Students_Pay
        Implements System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances; the first constructor sets it so later ones reuse the
        ''' dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Stays Nothing and is passed to SetStringResourcePointer in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped list of the six files named in the constructor. Attaching it makes an edit to
        ''' any of them, including the photo user control, invalidate the compiled page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Per-instance state, so it is set on every construction, outside the one-time block.
            MyBase.AppRelativeVirtualPath = "~/myFund/Students/Pay.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' dependencies(5) gives the upper bound, so there are six slots, 0 to 5: page
                ' markup and code, master markup and code, and the sPassTable user control's
                ' markup and code.
                Dim dependencies(5) As String
                dependencies(0) = "~/myFund/Students/Pay.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.vb"
                dependencies(3) = "~/myFund/Students/Pay.aspx.vb"
                dependencies(4) = "~/Controls/sPassTable.ascx"
                dependencies(5) = "~/Controls/sPassTable.ascx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' In seconds and assigned on every construction; ASP.NET applies it only outside debug
            ' compilation.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' First of four hidden fields built the same way, with hdnClassID, hdnBTermID and
        ''' hdnStudentID. A HiddenField's Value round-trips through the browser, so the page's code
        ''' can carry these IDs from the Find postback to the Pay postback without showing them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnBTermID() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdnBTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnBTermID"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As Global.System.Web.UI.WebControls.HiddenField
            Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' EnableViewState is off, so a message set here shows in one response only and is
            ' blank after the next postback.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Global.System.Web.UI.WebControls.Panel
            Dim ctrl As Global.System.Web.UI.WebControls.Panel = New Global.System.Web.UI.WebControls.Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' Starts hidden; while Visible is False neither the error list nor lblError renders,
            ' so showing an error needs both the label text and Visible set to True.
            ctrl.Visible = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            ' Opening literal of the error list; the literal after lblError closes the same
            ' elements, so the label must stay between the two.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Heading shown in the lookup table's first header row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Pay (Student)"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ' Empty by default, so the second header row renders blank until the page's code sets
            ' Text.
            ctrl.Text = ""
            Return ctrl
        End Function

        ''' <summary>
        ''' Lookup box; RequiredFieldValidator2 finds it by the ID string "txtStudentID", so
        ''' renaming the ID means changing that validator too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs only when a Finder-group control posts, which here is btnFind alone. The value is
        ''' trimmed before comparing, so a box holding only spaces fails too.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As Global.System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "txtStudentID"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Finder"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            ' The asterisk becomes the validator's displayed Text; ErrorMessage 'Required' is what
            ' a validation summary would show.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ' Finder is the only group this button triggers, so none of the payment validators run
            ' and an empty amount cannot block a lookup.
            ctrl.ValidationGroup = "Finder"
            ctrl.CssClass = "button"
            ' The handler is attached here, so without this line the button would post back with
            ' no click code running.
            AddHandler ctrl.Click, AddressOf Me.btnFind_Click
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' ReadOnly stops editing in the browser and makes ASP.NET ignore posted values for the
            ' box, so its text carries across postbacks only through view state.
            ctrl.ReadOnly = True
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Loads the user control from its .ascx file and casts it to Controls_sPassTable; with
        ''' Option Strict On, CType on a class type throws InvalidCastException if the loaded
        ''' control has another type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlstdPic() As Global.Controls_sPassTable
            Dim ctrl As Global.Controls_sPassTable = CType(LoadControl("~/Controls/sPassTable.ascx"), Global.Controls_sPassTable)
            stdPic = ctrl
            ' Initializes the loaded control against this page before its ID is set and before it
            ' is added to pnlPic.
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "stdPic"
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the photo control in one panel inside the details table's right-hand cell. It has
        ''' no Visible setting of its own, so it shows whenever pnlDisplay does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlPic() As Global.System.Web.UI.WebControls.Panel
            Dim ctrl As Global.System.Web.UI.WebControls.Panel = New Global.System.Web.UI.WebControls.Panel()
            pnlPic = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlPic"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim picControl As Global.Controls_sPassTable = __BuildControlstdPic()
            parser.AddParsedSubObject(picControl)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Same 210-pixel width as txtName, so the two boxes line up in the details table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtClass() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtClass"
            ctrl.ReadOnly = True
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' txtTerm and txtAccyear below are both read-only and get no width, so they take the
        ''' browser's default size.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTerm() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTerm"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAccyear() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtAccyear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAccyear"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Label for the balance row, bolded here to match the bold Current Term and Current
        ''' Academic Year cells in the markup.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBal() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblBal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBal"
            ctrl.Text = "Current Balance"
            ctrl.Font.Bold = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only with no validator: the balance is only shown, and the amount paid is entered
        ''' in txtPmtAmount.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBalance() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtBalance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBalance"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Global.System.Web.UI.WebControls.Panel
            Dim ctrl As Global.System.Web.UI.WebControls.Panel = New Global.System.Web.UI.WebControls.Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ' Starts hidden; the details, including the photo panel, render only after the page's
            ' code sets Visible to True.
            ctrl.Visible = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div id=""content"">" & vbCrLf & "   <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "        <td> Student Name</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim nameBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            ' The photo cell's rowspan of 5 covers the name row and the four after it (class,
            ' term, year, balance); adding or removing a row means changing that number.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "              <td rowspan=""5"">" & vbCrLf & "                "))
            Dim picPanel As Global.System.Web.UI.WebControls.Panel = __BuildControlpnlPic()
            parser.AddParsedSubObject(picPanel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              </td>" & vbCrLf & "            </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Class</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim classBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtClass()
            parser.AddParsedSubObject(classBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td style=""font-weight: bold"">Current Term</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim termBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtTerm()
            parser.AddParsedSubObject(termBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "        <tr>" & vbCrLf & "        <td style=""font-weight: bold"">Current Academic Year</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim yearBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtAccyear()
            parser.AddParsedSubObject(yearBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim balanceLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblBal()
            parser.AddParsedSubObject(balanceLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim balanceBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtBalance()
            parser.AddParsedSubObject(balanceBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "    </table> " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblPSchInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPSchInfo"
            ctrl.Text = "Payment Infomation"
            Return ctrl
        End Function

        ''' <summary>
        ''' Amount box, checked by RangeValidator1 and RequiredFieldValidator3.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtAmount() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtPmtAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtAmount"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            ' Adds a raw autocomplete attribute to the rendered input through IAttributeAccessor.
            DirectCast(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "false")
            Return ctrl
        End Function

        ''' <summary>
        ''' Compares txtPmtAmount as a Double against 0 and 100000000 inclusive: '0' and '1500.75'
        ''' pass, while '-5', '100000001' and 'abc' fail. Range checks skip an empty box, so
        ''' RequiredFieldValidator3 is what rejects a blank amount.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As Global.System.Web.UI.WebControls.RangeValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RangeValidator = New Global.System.Web.UI.WebControls.RangeValidator()
            RangeValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "0"
            ctrl.Type = Global.System.Web.UI.WebControls.ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Rejects an empty or whitespace-only amount when Pay is clicked.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As Global.System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPaymentAs() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtPaymentAs = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPaymentAs"
            ' Starts with text, so reqAmt passes unless the user clears the box.
            ctrl.Text = "PMT OF PTA"
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Watches txtPaymentAs; the amount box is covered by RequiredFieldValidator3 instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqAmt() As Global.System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
            reqAmt = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqAmt"
            ctrl.ControlToValidate = "txtPaymentAs"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Selected by default and given no Value, so its Value falls back to its Text, 'Cash';
        ''' Cheque and Draft work the same way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Selected = True
            item.Text = "Cash"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Text = "Cheque"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Text = "Draft"
            Return item
        End Function

        ''' <summary>
        ''' Adds the payment types in order: Cash at index 0, Cheque at 1 and Draft at 2.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
            Dim cashItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(cashItem)
            Dim chequeItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(chequeItem)
            Dim draftItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control5()
            __ctrl.Add(draftItem)
        End Sub

        ''' <summary>
        ''' Static list with no data binding, so these three items are its whole content on every
        ''' request.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpPaymentType() As Global.System.Web.UI.WebControls.DropDownList
            Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
            drpPaymentType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpPaymentType"
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Every item's Value is non-empty and so differs from the default empty InitialValue, so
        ''' this check passes whenever any item is selected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqPyType() As Global.System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
            reqPyType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqPyType"
            ctrl.ControlToValidate = "drpPaymentType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Starts empty, so reqPayee fails until a payer is typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpayee() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtpayee = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtpayee"
            ctrl.Text = ""
            ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Blocks Pay while txtpayee is empty or holds only spaces.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqPayee() As Global.System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
            reqPayee = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqPayee"
            ctrl.ControlToValidate = "txtpayee"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder bank item with an empty Value, added before any bound banks so it stays at
        ''' index 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.ListItem
            Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
            Dim emptyItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control7()
            __ctrl.Add(emptyItem)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpBank() As Global.System.Web.UI.WebControls.DropDownList
            Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
            drpBank = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpBank"
            ' Keeps the '-' placeholder when the list is data-bound, with BankName as the text and
            ' BankID as the value. No validator watches drpBank, so leaving '-' selected posts an
            ' empty bank value.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "BankName"
            ctrl.DataValueField = "BankID"
            __BuildControl__control6(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Voucher box with no validator, so it may be left empty.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtpaymentVoucher() As Global.System.Web.UI.WebControls.TextBox
            Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
            txtpaymentVoucher = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtpaymentVoucher"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Payment Date:"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldbpPaymentDate() As Global.BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As Global.BasicFrame.WebControls.BasicDatePicker = New Global.BasicFrame.WebControls.BasicDatePicker()
            dbpPaymentDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dbpPaymentDate"
            ' .NET custom format: abbreviated day name, day number, full month name and four-digit
            ' year in parentheses.
            ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
            ctrl.DisplayType = Global.BasicFrame.WebControls.DatePickerDisplayType.TextBoxAndImage
            ' AutoPostBack posts the form as soon as a date is chosen and raises SelectionChanged,
            ' handled by dbpPaymentDate_SelectionChanged.
            ctrl.AutoPostBack = True
            AddHandler ctrl.SelectionChanged, AddressOf Me.dbpPaymentDate_SelectionChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Requires a payment date on Pay and finds the picker through the ID string
        ''' "dbpPaymentDate".
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqDate() As Global.System.Web.UI.WebControls.RequiredFieldValidator
            Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
            reqDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDate"
            ctrl.ControlToValidate = "dbpPaymentDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblDateError() As Global.System.Web.UI.WebControls.Label
            Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
            lblDateError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDateError"
            ' View state is off, so a date message clears on the next postback, like lblError.
            ctrl.EnableViewState = False
            ctrl.ForeColor = Global.System.Drawing.Color.FromArgb(153, 0, 0)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPay() As Global.System.Web.UI.WebControls.Button
            Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
            btnPay = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPay"
            ctrl.Text = "[ Pay ]"
            ' The Validator group runs six validators on click (RangeValidator1,
            ' RequiredFieldValidator3, reqAmt, reqPyType, reqPayee and reqDate); the Finder
            ' validator is not re-run.
            ctrl.ValidationGroup = "Validator"
            ctrl.CssClass = "button"
            ' The Click event is raised even when server-side validation fails, so Page.IsValid is
            ' what tells btnPay_Click whether those six checks passed.
            AddHandler ctrl.Click, AddressOf Me.btnPay_Click
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlPayment() As Global.System.Web.UI.WebControls.Panel
            Dim ctrl As Global.System.Web.UI.WebControls.Panel = New Global.System.Web.UI.WebControls.Panel()
            pnlPayment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlPayment"
            ' Starts hidden; the payment form renders only after the page's code sets Visible to
            ' True.
            ctrl.Visible = False
            Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
            ' Opens a second adminlist table; the last literal closes it, with btnPay and the Back
            ' button in the tfoot row.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist""> " & vbCrLf & "        <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
            Dim infoLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>          " & vbCrLf & "        <tbody>" & vbCrLf & "           <tr>" & vbCrLf & "        <td> Amount:</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim amountBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtPmtAmount()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim amountRange As Global.System.Web.UI.WebControls.RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim amountRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "               </td>" & vbCrLf & "         </tr>   " & vbCrLf & "         " & vbCrLf & "         <tr>" & vbCrLf & "         <td>Payment For:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim paymentForBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(paymentForBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "             "))
            Dim paymentForRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqAmt()
            parser.AddParsedSubObject(paymentForRequired)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>    " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Payment Type:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim paymentTypeList As Global.System.Web.UI.WebControls.DropDownList = __BuildControldrpPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              "))
            Dim paymentTypeRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqPyType()
            parser.AddParsedSubObject(paymentTypeRequired)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "         <tr>" & vbCrLf & "         <td>Paid By:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim payeeBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtpayee()
            parser.AddParsedSubObject(payeeBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "             "))
            Dim payeeRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqPayee()
            parser.AddParsedSubObject(payeeRequired)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>  " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Bank:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim bankList As Global.System.Web.UI.WebControls.DropDownList = __BuildControldrpBank()
            parser.AddParsedSubObject(bankList)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "             </td>" & vbCrLf & "         </tr> " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Payment Voucher:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
            Dim voucherBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtpaymentVoucher()
            parser.AddParsedSubObject(voucherBox)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              </td>" & vbCrLf & "         </tr> " & vbCrLf & "         <tr>" & vbCrLf & "            <td>"))
            Dim dateLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim datePicker As Global.BasicFrame.WebControls.BasicDatePicker = __BuildControldbpPaymentDate()
            parser.AddParsedSubObject(datePicker)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim dateRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlreqDate()
            parser.AddParsedSubObject(dateRequired)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("                               " & vbCrLf & "            "))
            Dim dateErrorLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblDateError()
            parser.AddParsedSubObject(dateErrorLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        " & vbCrLf & vbCrLf & "            </td>" & vbCrLf & "        </tr>          " & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>    " & vbCrLf & "          <tr><td colspan=""2"">" & vbCrLf & "              "))
            Dim payButton As Global.System.Web.UI.WebControls.Button = __BuildControlbtnPay()
            parser.AddParsedSubObject(payButton)
            ' Back is a plain HTML input handled by the browser, so it goes to Default.aspx
            ' without a postback or validation.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              <input type=""button"" value=""Back""  onclick=""self.location='Default.aspx'"" class=""button"" /></td></tr>                                       " & vbCrLf & "          </tfoot>" & vbCrLf & "     </table>" & vbCrLf & "   "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the whole mainContent template in render order: the script include, four hidden
        ''' fields, the error box, the lookup table, pnlDisplay and pnlPayment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            ' The script is included here because this page registers only mainContent; the
            ' relative path climbs two folders from ~/myFund/Students/ to ~/Scripts/Scripts.js.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim termIDField As Global.System.Web.UI.WebControls.HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termIDField)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            Dim classIDField As Global.System.Web.UI.WebControls.HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classIDField)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            Dim bTermIDField As Global.System.Web.UI.WebControls.HiddenField = __BuildControlhdnBTermID()
            parser.AddParsedSubObject(bTermIDField)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            Dim studentIDField As Global.System.Web.UI.WebControls.HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIDField)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
            Dim errorPanel As Global.System.Web.UI.WebControls.Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            ' Opens the lookup table; its thead holds lbTable and lblinform, each in a two-column
            ' header row.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As Global.System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As Global.System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            ' The lookup row holds the ID box, its validator, the Search link and btnFind, with no
            ' tbody around it.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "           " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIDBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            Dim studentIDRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIDRequired)
            ' The Search link calls the client-side function popSecondaryLarge with an absolute
            ' path containing the application's virtual directory and lookup=Y in the query.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFund/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As Global.System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            ' Closes the lookup table here, so pnlDisplay and pnlPayment render after it as
            ' separate blocks rather than as rows inside it.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr></table>" & vbCrLf & "   "))
            Dim displayPanel As Global.System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim paymentPanel As Global.System.Web.UI.WebControls.Panel = __BuildControlpnlPayment()
            parser.AddParsedSubObject(paymentPanel)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and registers the single template for mainContent. The name must
        ''' match a ContentPlaceHolder ID in iFund.master, and any placeholder left unfilled shows
        ''' the master's default content.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_students_pay_aspx)
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            ' InitializeCulture runs before the template builds any control.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace sits directly under the page; visible content must go in the
            ' template.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query string and cookie values, checked when
            ' each collection is first read; a posted payee name containing angle-bracket markup
            ' raises an error.
            MyBase.Request.ValidateInput()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1779281353
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

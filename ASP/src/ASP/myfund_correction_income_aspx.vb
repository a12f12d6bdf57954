' Builds the control tree for the income-correction page at ~/myFund/Correction/Income.aspx, which
' runs inside a master page and fills two of its content placeholders. FrameworkInitialize calls
' __BuildControlTree, which sets the master page and registers __BuildControlContent1 and
' __BuildControlContent2 as template builders. Each __BuildControl function creates one control,
' stores it in the inherited field of the same name, and returns it to the caller, which adds it
' to its container in markup order. The head template holds two hidden fields. The main template
' holds an error panel, a receipt-number search row with a Find button, and a payment-details
' panel with a Save button; both panels start hidden. The shared fields are filled once by the
' first constructed instance and then reused by every later instance.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Derives from the myFund_Correction_Income page class, whose fields the builders below fill
    ''' in and whose btnFind_Click and btnSave_Click handlers they wire to the buttons.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_correction_income_aspx
        Inherits myFund_Correction_Income
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances: once it is True, later constructors skip building the
        ''' dependency list and reuse the stored values.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Set to Nothing in the constructor and then passed to SetStringResourcePointer in
        ''' FrameworkInitialize, so no string resource is attached to the page.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths; it is built once and registered
        ''' with each page instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, unlike the shared fields inside the If block that follows.
            MyBase.AppRelativeVirtualPath = "~/myFund/Correction/Income.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' New String(3) gives four slots, indices 0 to 3, one for each path written below;
                ' adding a path means raising the bound as well.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myFund/Correction/Income.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.cs"
                dependencies(3) = "~/myFund/Correction/Income.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so this allows each request a very long run
            ' time; it is applied on every construction, not only on the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim termField As HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim idField As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            ' The label is added between the two literals so that its text lands inside the ul
            ' element of the message block.
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Correct Income Error"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReceiptNO() As TextBox
            Dim ctrl As New TextBox()
            txtReceiptNO = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtReceiptNO"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlreqReceitNo() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqReceitNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqReceitNo"
            ctrl.ControlToValidate = "txtReceiptNO"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Finder"
            Dim parser As IParserAccessor = ctrl
            ' The star literal becomes the validator's displayed content and appears in place of
            ' ErrorMessage next to the field when validation fails.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim ctrl As New Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Find"
            ctrl.ValidationGroup = "Finder"
            ctrl.CssClass = "button"
            ctrl.Width = New Unit(47.0, UnitType.Pixel)
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Payment Details"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtAmount() As TextBox
            Dim ctrl As New TextBox()
            txtPmtAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtAmount"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "0"
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtPmtAmount"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPaymentAs() As TextBox
            Dim ctrl As New TextBox()
            txtPaymentAs = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPaymentAs"
            ctrl.Text = "PMT OF FEES"
            ctrl.Width = New Unit(272.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "txtPaymentAs"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCashItem() As ListItem
            Dim item As New ListItem()
            item.Selected = True
            item.Text = "Cash"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlChequeItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Cheque"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlPaymentTypeItems(ByVal items As ListItemCollection)
            Dim cashItem As ListItem = __BuildControlCashItem()
            items.Add(cashItem)
            Dim chequeItem As ListItem = __BuildControlChequeItem()
            items.Add(chequeItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpPaymentType() As DropDownList
            Dim ctrl As New DropDownList()
            drpPaymentType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpPaymentType"
            ctrl.Enabled = False
            __BuildControlPaymentTypeItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ctrl.ControlToValidate = "drpPaymentType"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpayee() As TextBox
            Dim ctrl As New TextBox()
            txtpayee = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtpayee"
            ctrl.Text = ""
            ctrl.Width = New Unit(200.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ctrl.ControlToValidate = "txtpayee"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblBeginDate() As Label
            Dim ctrl As New Label()
            lblBeginDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBeginDate"
            ctrl.Text = "Payment Date:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPmtDate() As TextBox
            Dim ctrl As New TextBox()
            txtPmtDate = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPmtDate"
            ctrl.Text = ""
            ctrl.Width = New Unit(150.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Cashier:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCashier() As TextBox
            Dim ctrl As New TextBox()
            txtCashier = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCashier"
            ctrl.Text = ""
            ctrl.Width = New Unit(200.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtComments() As TextBox
            Dim ctrl As New TextBox()
            txtComments = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtComments"
            ctrl.TextMode = TextBoxMode.MultiLine
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim ctrl As New Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  <table class=""adminlist"">" & vbCrLf & "  <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim detailsLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(detailsLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "        </thead>" & vbCrLf & "  <tbody>" & vbCrLf & "<tr>" & vbCrLf & "                <td> Amount:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim amountBox As TextBox = __BuildControltxtPmtAmount()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRange As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(amountRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       </td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                 " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Payment For:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentAsBox As TextBox = __BuildControltxtPaymentAs()
            parser.AddParsedSubObject(paymentAsBox)
            parser.AddParsedSubObject(New LiteralControl(" "))
            Dim paymentAsRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(paymentAsRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>    " & vbCrLf & "                  <tr>" & vbCrLf & "                 <td>Payment Type:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim paymentTypeList As DropDownList = __BuildControldrpPaymentType()
            parser.AddParsedSubObject(paymentTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            Dim paymentTypeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(paymentTypeRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Paid By:</td>" & vbCrLf & "                 <td>" & vbCrLf & "                     "))
            Dim payeeBox As TextBox = __BuildControltxtpayee()
            parser.AddParsedSubObject(payeeBox)
            parser.AddParsedSubObject(New LiteralControl(" "))
            Dim payeeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(payeeRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>  " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim dateLabel As Label = __BuildControllblBeginDate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                                                      " & vbCrLf & vbTab & "            "))
            Dim dateBox As TextBox = __BuildControltxtPmtDate()
            parser.AddParsedSubObject(dateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim cashierLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(cashierLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>                        " & vbCrLf & vbTab & "            "))
            Dim cashierBox As TextBox = __BuildControltxtCashier()
            parser.AddParsedSubObject(cashierBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>      " & vbCrLf & "            <tr>" & vbCrLf & "                <td>Comments:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim commentsBox As TextBox = __BuildControltxtComments()
            parser.AddParsedSubObject(commentsBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        " & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that sends the browser to default.aspx in the current
            ' folder, with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            ' The header label and the required-field hint are built separately so that code can
            ' change their Text at run time.
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "           <tr>" & vbCrLf & "                <td>* Receipt No:</td>" & vbCrLf & "                <td>" & vbCrLf & "                "))
            Dim receiptBox As TextBox = __BuildControltxtReceiptNO()
            parser.AddParsedSubObject(receiptBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim receiptRequired As RequiredFieldValidator = __BuildControlreqReceitNo()
            parser.AddParsedSubObject(receiptRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "        </tr> " & vbCrLf & "    </tbody>" & vbCrLf & " </table>" & vbCrLf & "  "))
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myfund_correction_income_aspx)
            page.MasterPageFile = "~/myFund/iFund.master"
            page.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names headContent and mainContent must match ContentPlaceHolder IDs in the
            ' master page. The builder delegates run later, when the master instantiates each
            ' template.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = page
            ' These top-level literals are only whitespace; the visible content comes from the two
            ' templates registered above.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 85163223
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

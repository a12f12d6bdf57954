' Builds the student fee payment page inside the Finance master's mainContent placeholder. A
' finder row takes a student ID. Two panels follow, both starting hidden: one shows the student's
' details and photo table in read-only boxes, and the other collects amount, purpose, type, payer,
' bank, voucher and date for the Pay button. Each builder creates a control, stores it in the
' inherited field of the same name and returns it for __BuildControlContent1 to add in render
' order. The "Finder" group checks only the ID, and the "Validator" group checks only the payment
' fields.
Option Strict On
Option Explicit On

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myfinance_students_payfees_aspx
    Inherits Global.myFinance_Students_PayFees
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set once the shared dependency list exists, so only the first page instance builds it.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Always Nothing; handed to SetStringResourcePointer, though this page adds no resource-based
    ''' literals.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Shared wrapped dependency list, attached to each request in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Used to resolve this page's app-relative paths, such as the sPassTable control path, so
        ' it must match the page's real location.
        Me.AppRelativeVirtualPath = "~/myFinance/Students/PayFees.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' Upper bound 5 gives six entries: the page, the master, their code files and the
            ' sPassTable user control with its code file.
            Dim dependencies(5) As String
            dependencies(0) = "~/myFinance/Students/PayFees.aspx"
            dependencies(1) = "~/myFinance/Finance.master"
            dependencies(2) = "~/myFinance/Finance.master.cs"
            dependencies(3) = "~/myFinance/Students/PayFees.aspx.cs"
            dependencies(4) = "~/Controls/sPassTable.ascx"
            dependencies(5) = "~/Controls/sPassTable.ascx.cs"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout counts seconds, so 30000000 is roughly 347 days.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' First of four hidden fields; each is only given an ID, and its value travels with the posted
    ''' form so handlers can read it back on the next request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnTermID() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        Me.hdnTermID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnTermID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnClassID() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        Me.hdnClassID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnClassID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnBTermID() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        Me.hdnBTermID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnBTermID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnStudentID() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As New Global.System.Web.UI.WebControls.HiddenField()
        Me.hdnStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnStudentID"
        Return ctrl
    End Function

    ''' <summary>
    ''' View state is off, so an error message shows only on the request that sets it. This label
    ''' does not set TemplateControl, unlike most of its siblings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblError() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lblError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblError"
        ctrl.EnableViewState = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden from the start. Its literals wrap lblError in the message list markup, and the order
    ''' of the three AddParsedSubObject calls fixes that nesting.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlError() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As New Global.System.Web.UI.WebControls.Panel()
        Me.pnlError = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlError"
        ctrl.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
        Dim ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblError()
        parser.AddParsedSubObject(ctrl1)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Heading label for the finder table; the code-behind can change its text, which starts as a
    ''' fixed caption.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Pay Fees for Student"
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts with empty text, so it renders nothing until a message is assigned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblinform() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lblinform = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblinform"
        ctrl.Text = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtStudentID() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStudentID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Belongs to the "Finder" group, so only btnFind triggers it: Find with an empty ID is
    ''' blocked, while Pay ignores this box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "txtStudentID"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Finder"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Its Click handler is defined outside this class; the Finder validator runs first,
    ''' client-side when scripts are on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnFind() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        Me.btnFind = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnFind"
        ctrl.Text = "Find"
        ctrl.ValidationGroup = "Finder"
        ctrl.CssClass = "button"
        AddHandler ctrl.Click, AddressOf Me.btnFind_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' ReadOnly makes the TextBox ignore posted values, so the name shown comes only from server
    ''' code and view state. The width is 210 pixels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ctrl.ReadOnly = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' LoadControl builds the user control from its .ascx path, and the CType throws if the loaded
    ''' type is not Controls_sPassTable. InitializeAsUserControl attaches it to the page, because it
    ''' is created here rather than parsed as part of the page.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlstdPic() As Global.Controls_sPassTable
        Dim ctrl As Global.Controls_sPassTable = CType(LoadControl("~/Controls/sPassTable.ascx"), Global.Controls_sPassTable)
        Me.stdPic = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "stdPic"
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets no Visible value of its own, so it shows or hides with pnlDisplay, which contains it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlPic() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As New Global.System.Web.UI.WebControls.Panel()
        Me.pnlPic = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlPic"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim ctrl1 As Global.Controls_sPassTable = Me.__BuildControlstdPic()
        parser.AddParsedSubObject(ctrl1)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only like txtName, so posted edits to the class are ignored; it uses the same 210-pixel
    ''' width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtClass() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtClass = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtClass"
        ctrl.ReadOnly = True
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(210.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only term box with no fixed width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTerm() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtTerm = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTerm"
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only academic year box; like the term box, its value is set only from server code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtAccyear() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtAccyear = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAccyear"
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Bold caption for the balance row; it sits in the left cell where the other rows use plain
    ''' literal text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBal() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lblBal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBal"
        ctrl.Text = "Current Balance"
        ctrl.Font.Bold = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Read-only, so the displayed balance cannot be changed by editing the posted form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBalance() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtBalance = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBalance"
        ctrl.ReadOnly = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden at first; hiding it also hides every child, including the picture panel and user
    ''' control. The picture cell spans five rows (name, class, term, year and balance) because its
    ''' rowspan is 5.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlDisplay() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As New Global.System.Web.UI.WebControls.Panel()
        Me.pnlDisplay = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlDisplay"
        ctrl.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div id=""content"">" & vbCrLf & "   <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "        <td> Student Name</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl1 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtName()
        parser.AddParsedSubObject(ctrl1)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "              <td rowspan=""5"">" & vbCrLf & "                "))
        Dim ctrl2 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlpnlPic()
        parser.AddParsedSubObject(ctrl2)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              </td>" & vbCrLf & "            </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Class</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl3 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtClass()
        parser.AddParsedSubObject(ctrl3)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td style=""font-weight: bold"">Current Term</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl4 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtTerm()
        parser.AddParsedSubObject(ctrl4)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "        <tr>" & vbCrLf & "        <td style=""font-weight: bold"">Current Academic Year</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl5 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtAccyear()
        parser.AddParsedSubObject(ctrl5)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl6 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblBal()
        parser.AddParsedSubObject(ctrl6)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl7 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtBalance()
        parser.AddParsedSubObject(ctrl7)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "    </table> " & vbCrLf & "    </div>" & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPSchInfo() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lblPSchInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPSchInfo"
        ctrl.Text = "Payment Infomation"
        Return ctrl
    End Function

    ''' <summary>
    ''' The autocomplete attribute is written to the rendered input exactly as given, through
    ''' IAttributeAccessor, because TextBox has no property for that value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPmtAmount() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtPmtAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPmtAmount"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "false")
        Return ctrl
    End Function

    ''' <summary>
    ''' Compares the amount as a Double between 0 and 100000000: "250.50" passes, while "-1" and
    ''' "abc" fail. Empty input passes a range validator, which is why RequiredFieldValidator3 also
    ''' watches this box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRangeValidator1() As Global.System.Web.UI.WebControls.RangeValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RangeValidator()
        Me.RangeValidator1 = ctrl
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
    ''' Covers the empty amount case that RangeValidator1 lets through; same "Validator" group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "txtPmtAmount"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts filled with a default purpose, so its required validator fails only if the user
    ''' clears it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPaymentAs() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtPaymentAs = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPaymentAs"
        ctrl.Text = "PMT OF FEES"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Watches the purpose box in the Pay group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ControlToValidate = "txtPaymentAs"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Selected, so Cash is the first choice on a new page. No Value is set, so the item's value
    ''' falls back to its text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCashItem() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Selected = True
        item.Text = "Cash"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChequeItem() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "Cheque"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDraftItem() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "Draft"
        Return item
    End Function

    ''' <summary>
    ''' Adds Cash, Cheque and Draft in that order, which is the order the list shows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlPaymentTypeItems(ByVal items As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim item1 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControlCashItem()
        items.Add(item1)
        Dim item2 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControlChequeItem()
        items.Add(item2)
        Dim item3 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControlDraftItem()
        items.Add(item3)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpPaymentType() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As New Global.System.Web.UI.WebControls.DropDownList()
        Me.drpPaymentType = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpPaymentType"
        Me.__BuildControlPaymentTypeItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Its initial value is the default empty string, and none of the three payment items has an
    ''' empty value, so it passes whenever one of them is selected.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator4() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator4"
        ctrl.ControlToValidate = "drpPaymentType"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts empty, so Pay is blocked until a payer name is typed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtpayee() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtpayee = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpayee"
        ctrl.Text = ""
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator5() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator5"
        ctrl.ControlToValidate = "txtpayee"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder row whose value is the empty string, which is what the form posts when no bank
    ''' is picked. No validator covers drpBank, so that empty value can reach the Pay handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNoBankItem() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlBankItems(ByVal items As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim item1 As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControlNoBankItem()
        items.Add(item1)
    End Sub

    ''' <summary>
    ''' AppendDataBoundItems keeps the "-" item at the top when banks are bound. Bound rows must
    ''' supply BankName and BankID fields, or binding fails.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldrpBank() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As New Global.System.Web.UI.WebControls.DropDownList()
        Me.drpBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpBank"
        ctrl.AppendDataBoundItems = True
        ctrl.DataTextField = "BankName"
        ctrl.DataValueField = "BankID"
        Me.__BuildControlBankItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Voucher box with no validator, so it may be posted empty.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtpaymentVoucher() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As New Global.System.Web.UI.WebControls.TextBox()
        Me.txtpaymentVoucher = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtpaymentVoucher"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblBeginDate() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lblBeginDate = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblBeginDate"
        ctrl.Text = "Payment Date:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Third-party date picker whose properties are set after the base Control settings.
    ''' AutoPostBack makes each date change post at once and raise SelectionChanged, handled outside
    ''' this class. MaintainScrollPositionOnPostBack keeps the user's place on those posts.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldbpPaymentDate() As Global.BasicFrame.WebControls.BasicDatePicker
        Dim ctrl As New Global.BasicFrame.WebControls.BasicDatePicker()
        Me.dbpPaymentDate = ctrl
        DirectCast(ctrl, Global.System.Web.UI.Control).ApplyStyleSheetSkin(Me)
        DirectCast(ctrl, Global.System.Web.UI.Control).ID = "dbpPaymentDate"
        ctrl.DateFormat = "ddd, d. MMMM (yyyy)"
        ctrl.DisplayType = CType(6, Global.BasicFrame.WebControls.DatePickerDisplayType)
        ctrl.AutoPostBack = True
        AddHandler ctrl.SelectionChanged, AddressOf Me.dbpPaymentDate_SelectionChanged
        Return ctrl
    End Function

    ''' <summary>
    ''' Pointing a validator at a control needs the target type to declare a validation property;
    ''' this line relies on BasicDatePicker doing so.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator6() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator6"
        ctrl.ControlToValidate = "dbpPaymentDate"
        ctrl.ErrorMessage = "Required"
        ctrl.ValidationGroup = "Validator"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' View state is off, so a date error shows only on the request that sets it. The fore colour
    ''' is fixed here rather than taken from the skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblDateError() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As New Global.System.Web.UI.WebControls.Label()
        Me.lblDateError = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDateError"
        ctrl.EnableViewState = False
        ctrl.ForeColor = Global.System.Drawing.Color.FromArgb(153, 0, 0)
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs every validator in the "Validator" group. If client checks are skipped, the server
    ''' still raises Click, so Page.IsValid is what tells the handler whether they passed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnPay() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As New Global.System.Web.UI.WebControls.Button()
        Me.btnPay = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPay"
        ctrl.Text = "[ Pay ]"
        ctrl.ValidationGroup = "Validator"
        ctrl.CssClass = "button"
        AddHandler ctrl.Click, AddressOf Me.btnPay_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden at first, like pnlDisplay. Its table puts the amount, purpose, type, payer, bank,
    ''' voucher and date rows in tbody, and the Pay and Back buttons in tfoot.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlpnlPayment() As Global.System.Web.UI.WebControls.Panel
        Dim ctrl As New Global.System.Web.UI.WebControls.Panel()
        Me.pnlPayment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlPayment"
        ctrl.Visible = False
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist""> " & vbCrLf & "        <thead>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <th colspan=""2"">" & vbCrLf & "                            "))
        Dim ctrl1 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblPSchInfo()
        parser.AddParsedSubObject(ctrl1)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </th>" & vbCrLf & "                    </tr>" & vbCrLf & "                    </thead>          " & vbCrLf & "        <tbody>" & vbCrLf & "           <tr>" & vbCrLf & "        <td> Amount:</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim ctrl2 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPmtAmount()
        parser.AddParsedSubObject(ctrl2)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim ctrl3 As Global.System.Web.UI.WebControls.RangeValidator = Me.__BuildControlRangeValidator1()
        parser.AddParsedSubObject(ctrl3)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim ctrl4 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(ctrl4)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "               </td>" & vbCrLf & "         </tr>   " & vbCrLf & "         " & vbCrLf & "         <tr>" & vbCrLf & "         <td>Payment For:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
        Dim ctrl5 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPaymentAs()
        parser.AddParsedSubObject(ctrl5)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" "))
        Dim ctrl6 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(ctrl6)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>    " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Payment Type:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
        Dim ctrl7 As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpPaymentType()
        parser.AddParsedSubObject(ctrl7)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              "))
        Dim ctrl8 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator4()
        parser.AddParsedSubObject(ctrl8)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>   " & vbCrLf & "         <tr>" & vbCrLf & "         <td>Paid By:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
        Dim ctrl9 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtpayee()
        parser.AddParsedSubObject(ctrl9)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" "))
        Dim ctrl10 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator5()
        parser.AddParsedSubObject(ctrl10)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "         </tr>  " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Bank:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
        Dim ctrl11 As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldrpBank()
        parser.AddParsedSubObject(ctrl11)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "             </td>" & vbCrLf & "         </tr> " & vbCrLf & "          <tr>" & vbCrLf & "         <td>Payment Voucher:</td>" & vbCrLf & "         <td>" & vbCrLf & "             "))
        Dim ctrl12 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtpaymentVoucher()
        parser.AddParsedSubObject(ctrl12)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              </td>" & vbCrLf & "         </tr> " & vbCrLf & "         <tr>" & vbCrLf & "            <td>"))
        Dim ctrl13 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblBeginDate()
        parser.AddParsedSubObject(ctrl13)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim ctrl14 As Global.BasicFrame.WebControls.BasicDatePicker = Me.__BuildControldbpPaymentDate()
        parser.AddParsedSubObject(ctrl14)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim ctrl15 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator6()
        parser.AddParsedSubObject(ctrl15)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("                               " & vbCrLf & "            "))
        Dim ctrl16 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblDateError()
        parser.AddParsedSubObject(ctrl16)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        " & vbCrLf & vbCrLf & "            </td>" & vbCrLf & "        </tr>          " & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>    " & vbCrLf & "          <tr><td colspan=""2"">" & vbCrLf & "              "))
        Dim ctrl17 As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnPay()
        parser.AddParsedSubObject(ctrl17)
        ' Plain HTML Back button that goes to Default.aspx in the browser, with no postback and no
        ' validation.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "              <input type=""button"" value=""Back""  onclick=""self.location='Default.aspx'"" class=""button"" /></td></tr>                                       " & vbCrLf & "          </tfoot>" & vbCrLf & "     </table>" & vbCrLf & "   "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills mainContent in render order: script include, hidden fields, error panel, finder table,
    ''' then the display and payment panels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        Dim ctrl1 As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnTermID()
        parser.AddParsedSubObject(ctrl1)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim ctrl2 As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnClassID()
        parser.AddParsedSubObject(ctrl2)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim ctrl3 As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnBTermID()
        parser.AddParsedSubObject(ctrl3)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim ctrl4 As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhdnStudentID()
        parser.AddParsedSubObject(ctrl4)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        Dim ctrl5 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError()
        parser.AddParsedSubObject(ctrl5)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
        Dim ctrl6 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllbTable()
        parser.AddParsedSubObject(ctrl6)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
        Dim ctrl7 As Global.System.Web.UI.WebControls.Label = Me.__BuildControllblinform()
        parser.AddParsedSubObject(ctrl7)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "           " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
        Dim ctrl8 As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtStudentID()
        parser.AddParsedSubObject(ctrl8)
        Dim ctrl9 As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(ctrl9)
        ' The Search link calls the client function popSecondaryLarge, so that function must be
        ' defined on the page, for example by the included script, or the link fails in the
        ' browser.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
        Dim ctrl10 As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnFind()
        parser.AddParsedSubObject(ctrl10)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr></table>" & vbCrLf & "   "))
        Dim ctrl11 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlpnlDisplay()
        parser.AddParsedSubObject(ctrl11)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim ctrl12 As Global.System.Web.UI.WebControls.Panel = Me.__BuildControlpnlPayment()
        parser.AddParsedSubObject(ctrl12)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" " & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs during FrameworkInitialize, before PreInit, so code-behind can still replace
    ''' MasterPageFile.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As myfinance_students_payfees_aspx)
        page.MasterPageFile = "~/myFinance/Finance.master"
        ' Keeps the scroll position after postbacks, such as the date picker's automatic posts,
        ' which matter on this long form.
        page.MaintainScrollPositionOnPostBack = True
        page.Title = "Untitled Page"
        Me.InitializeCulture()
        ' Only mainContent is filled, so any other placeholder in the master shows its default
        ' content.
        Me.AddContentTemplate("mainContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As Global.System.Web.UI.IParserAccessor = page
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Called before the tree build, as for every page of this kind, even though no literal
        ' here reads the resource.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so markup-like form or query values make the request fail
        ' as they are read.
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed per-type value the page framework uses to identify this page type in view state.
        Return -1779281353
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace

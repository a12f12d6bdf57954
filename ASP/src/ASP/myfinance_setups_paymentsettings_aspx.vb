' Builds the control tree for the PaymentSettings.aspx page on top of
' myFinance_Setups_PaymentSettings. It fills two content regions of Finance.master: the head holds
' a ScriptManager and a hidden field, and the main region holds a settings table. The table has
' three Yes/No radio lists, two template drop-downs and a Save button. FrameworkInitialize is the
' entry point; it calls __BuildControlTree, which registers the two content builders that create
' each control. Each builder also stores its control in a field inherited from the base class, so
' the base class's handlers can read the posted values.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Every inherited control field, such as radAllowBackward or drpFees, stays Nothing until
    ''' FrameworkInitialize has run __BuildControlTree and the master page has instantiated the
    ''' content templates.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_setups_paymentsettings_aspx
        Inherits myFinance_Setups_PaymentSettings
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' The three shared fields belong to the type, not to a request. The first constructor
        ''' fills them, and every later page instance reuses those values.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is an instance property, so it is set on every construction, outside the
            ' initialized check.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Setups/PaymentSettings.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) declares four slots with indexes 0 to 3, one for each path
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFinance/Setups/PaymentSettings.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.vb"
                dependencies(3) = "~/myFinance/Setups/PaymentSettings.aspx.vb"
                ' The wrapped dependency list is stored once and then attached to each instance in
                ' FrameworkInitialize. A change to any listed file invalidates this page.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 is about 347 days. It is set on every
            ' construction, not only the first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ScriptManager1 = ctrl
            ' Setting TemplateControl to this page makes the page the control's template owner,
            ' which is used when resolving relative URLs and similar context.
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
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

        ''' <summary>
        ''' Fills the "headContent" placeholder. Controls render in the order they are added, so
        ''' ScriptManager1 comes before hdnID, with literal line breaks between them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before ID and Text are assigned. Any value set
            ' afterwards overrides what the skin supplied.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Payment Settings"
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
        Private Function __BuildControllbTitle() As Label
            Dim ctrl As New Label()
            lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "Allow Backward Date?:"
            Return ctrl
        End Function

        ''' <summary>
        ''' In each Yes/No pair the values are the lowercase strings "true" and "false", so code
        ''' that reads SelectedValue gets "true" for Yes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            item.Selected = True
            Return item
        End Function

        ''' <summary>
        ''' Yes is added first and No second, so in Items index 0 is "true" and index 1 is "false".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control3()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control4()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradAllowBackward() As RadioButtonList
            ' RepeatDirection.Horizontal renders Yes and No side by side in one row instead of
            ' stacked.
            Dim ctrl As New RadioButtonList()
            radAllowBackward = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radAllowBackward"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Allow Future Date?:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            item.Selected = True
            Return item
        End Function

        ''' <summary>
        ''' This repeats the backward-date pair for the future-date list, again with No preselected.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control6()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control7()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradAllowFuture() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radAllowFuture = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radAllowFuture"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control5(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Itemized Fees?:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "Yes"
            item.Value = "true"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Text = "No"
            item.Value = "false"
            item.Selected = True
            Return item
        End Function

        ''' <summary>
        ''' This is the same Yes/No pair for the itemized-fees list. The default is "false", and Yes
        ''' is at index 0.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control9()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control10()
            __ctrl.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradItemazed() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radItemazed = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radItemazed"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control8(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim ctrl As New Label()
            Label3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label3"
            ctrl.Text = "Fees Payment Receipt Template:"
            Return ctrl
        End Function

        ''' <summary>
        ''' No Value is set, so ListItem.Value falls back to the Text. Choosing this entry posts "-"
        ''' as the selected value, not an empty string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
            Dim emptyItem As ListItem = __BuildControl__control12()
            __ctrl.Add(emptyItem)
        End Sub

        ''' <summary>
        ''' Builds the fees receipt template list. It starts with only the "-" item, and real
        ''' templates appear only after code binds a data source.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrpFees() As DropDownList
            Dim ctrl As New DropDownList()
            drpFees = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpFees"
            ' Any source bound to this list must expose an ID property for values and a Template
            ' property for display text.
            ctrl.DataValueField = "ID"
            ctrl.DataTextField = "Template"
            ' AppendDataBoundItems keeps the "-" entry at index 0 when templates are bound.
            ' Binding twice on the same list appends every template a second time.
            ctrl.AppendDataBoundItems = True
            __BuildControl__control11(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim ctrl As New Label()
            Label4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label4"
            ctrl.Text = "Other Payment Receipt Template:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
            Dim emptyItem As ListItem = __BuildControl__control14()
            __ctrl.Add(emptyItem)
        End Sub

        ''' <summary>
        ''' This mirrors drpFees for other payment receipts: the same ID/Template fields, a leading
        ''' "-" entry, and the same duplication if it is bound more than once.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldrpOtherPmt() As DropDownList
            Dim ctrl As New DropDownList()
            drpOtherPmt = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpOtherPmt"
            ctrl.DataValueField = "ID"
            ctrl.DataTextField = "Template"
            ctrl.AppendDataBoundItems = True
            __BuildControl__control13(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ' The button validates only the group "Validator". No control built in this file is a
            ' validator, so this tree adds no checks to that group.
            ctrl.ValidationGroup = "Validator"
            ' The click is wired here to btnSave_Click from the base class. That handler runs on a
            ' postback only after the button's validation group has been checked.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The literals are raw HTML fragments; an opening tag in one string is closed in a
            ' later string. Moving or dropping a control call without its neighbouring literals
            ' leaves the table malformed.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim allowBackward As RadioButtonList = __BuildControlradAllowBackward()
            parser.AddParsedSubObject(allowBackward)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim futureLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(futureLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim allowFuture As RadioButtonList = __BuildControlradAllowFuture()
            parser.AddParsedSubObject(allowFuture)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>      " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim itemizedLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(itemizedLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim itemized As RadioButtonList = __BuildControlradItemazed()
            parser.AddParsedSubObject(itemized)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>     " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim feesLabel As Label = __BuildControlLabel3()
            parser.AddParsedSubObject(feesLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim fees As DropDownList = __BuildControldrpFees()
            parser.AddParsedSubObject(fees)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>     " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim otherLabel As Label = __BuildControlLabel4()
            parser.AddParsedSubObject(otherLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim otherPayment As DropDownList = __BuildControldrpOtherPmt()
            parser.AddParsedSubObject(otherPayment)
            ' This single literal closes the drop-down row, adds the &nbsp; spacer row, and opens
            ' the tfoot cell that holds Save and Cancel.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "            </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button. It sends the browser to default.aspx in the current
            ' folder with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>    " & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_setups_paymentsettings_aspx)
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Only the builder delegates are registered here. __BuildControlContent1 and
            ' __BuildControlContent2 run later, when the master page instantiates the templates.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' This turns on request validation for the page. Posted or query values that look like
            ' markup raise HttpRequestValidationException when they are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -286976928
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

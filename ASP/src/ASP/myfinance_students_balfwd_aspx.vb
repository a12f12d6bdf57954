' Builds the control tree for the manual balance brought-forward page, on top of
' myFinance_Students_BalFwd, which holds the control fields and the btnFind_Click and
' btnSave_Click handlers. FrameworkInitialize calls BuildControlTree, which picks the Finance
' master and passes BuildControlContent1 in as the template for its mainContent placeholder. That
' method calls the per-control builders in render order and nests the error and display panels.
' Each builder stores its control in the matching base-class field before returning it. Two
' validation groups split the form: IDValidator guards the student lookup, and Validator guards
' the save.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_students_balfwd_aspx
        Inherits myFinance_Students_BalFwd
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by all instances of the page type and set on the first construction, so the
        ''' dependency list is wrapped once and then reused.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four source paths listed in the constructor.
        ''' FrameworkInitialize registers it on each page so that a change to any of those files
        ''' invalidates this page.
        ''' </summary>
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because it is per-object state
            ' rather than shared.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Students/BalFwd.aspx"
            If Not initialized Then
                stringResource = Nothing
                ' New String(3) makes four slots, indices 0 to 3, one for each path below. Adding
                ' a dependency means raising this bound as well.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myFinance/Students/BalFwd.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Students/BalFwd.aspx.cs"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is counted in seconds. It is set on each construction rather than in
            ' the one-time block.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlHdnID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Every builder follows this order: create the control, assign the base-class field,
            ' then set properties. The field assignment is what lets the base class and its
            ' handlers reach the control; without it that field stays Nothing.
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ' The ID names the posted form value, so the browser's value comes back into this
            ' field only while the ID stays hdnID.
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, text set on one request is not carried into the next postback,
            ' so a message shows only on the response where it was set.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' Hidden by default. An invisible panel renders none of its children, so the error
            ' label shows nothing until Visible is turned on.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' Literals and child controls are appended in the order they render: the opening list
            ' markup, then lblError, then the closing markup, so the label text lands inside the
            ' ul.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = BuildControlLblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Manual Student's Balance B/FWD"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLblInform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Negative(-) value is a credit balance."
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTxtStudentID() As TextBox
            Dim ctrl As New TextBox()
            txtStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate is matched by control ID, so renaming txtStudentID breaks this
            ' validator at runtime.
            ctrl.ControlToValidate = "txtStudentID"
            ctrl.ErrorMessage = "Required"
            ' Because this validator is in IDValidator only, clicking Details checks just that the
            ' student ID is filled. It does not demand the balance or class.
            ctrl.ValidationGroup = "IDValidator"
            Dim parser As IParserAccessor = ctrl
            ' The asterisk is the validator's inner text, shown beside the field in place of
            ' ErrorMessage when the check fails.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlBtnFind() As Button
            Dim ctrl As New Button()
            btnFind = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnFind"
            ctrl.Text = "Details"
            ' Shares the IDValidator group with RequiredFieldValidator2, so the Validator group is
            ' not checked when this button posts back.
            ctrl.ValidationGroup = "IDValidator"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnFind_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTxtName() As TextBox
            Dim ctrl As New TextBox()
            txtName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' Read-only in the browser, so the name is display-only in this form.
            ctrl.ReadOnly = True
            ctrl.Width = New Unit(238.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLblBal() As Label
            Dim ctrl As New Label()
            lblBal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBal"
            ctrl.Text = "Balance B/Fwd"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTxtBalance() As TextBox
            Dim ctrl As New TextBox()
            txtBalance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBalance"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlRangeValidator1() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtBalance"
            ' The range compares as Double and is inclusive: -250.75 and 100000000 pass, while
            ' 100000000.01 or text such as abc fail. A RangeValidator skips empty input, which is
            ' why RequiredFieldValidator3 also watches txtBalance.
            ctrl.MaximumValue = "100000000"
            ctrl.MinimumValue = "-100000000"
            ctrl.Type = ValidationDataType.Double
            ' RangeValidator1, RequiredFieldValidator3 and RequiredFieldValidator1 are all in
            ' Validator, the group btnSave checks. A save therefore needs a balance within range
            ' and a chosen class.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtBalance"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlClassEmptyItem() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' The empty value makes this the placeholder. RequiredFieldValidator1 keeps the
            ' default empty InitialValue, so leaving "-" selected counts as not filled and fails
            ' the save.
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlClassItems(ByVal items As ListItemCollection)
            Dim item As ListItem = BuildControlClassEmptyItem()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlDopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' Keeps the "-" item when the list is data bound; without this, binding would clear
            ' the items and the placeholder would disappear.
            ctrl.AppendDataBoundItems = True
            ' Bound rows must expose ClassName for the shown text and ClassID for the posted
            ' value.
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(150.0, UnitType.Pixel)
            ' Static items are added at build time, before any binding, so "-" stays first in the
            ' list.
            BuildControlClassItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ' Checks the posted ClassID, which is the empty string while "-" is selected.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlBtnSave() As Button
            Dim ctrl As New Button()
            btnSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ' The class is written as a raw attribute rather than through CssClass; both render as
            ' class="button".
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "button")
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlPnlDisplay() As Panel
            Dim ctrl As New Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = BuildControlTxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim balanceLabel As Label = BuildControlLblBal()
            parser.AddParsedSubObject(balanceLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim balanceBox As TextBox = BuildControlTxtBalance()
            parser.AddParsedSubObject(balanceBox)
            Dim balanceRange As RangeValidator = BuildControlRangeValidator1()
            parser.AddParsedSubObject(balanceRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim balanceRequired As RequiredFieldValidator = BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(balanceRequired)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = BuildControlDopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classRequired As RequiredFieldValidator = BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(classRequired)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>               " & vbCrLf & "               " & vbCrLf & "                      " & vbCrLf & "                 <tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf & "    "))
            Dim saveButton As Button = BuildControlBtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Back is plain HTML rather than a server control, so it navigates to Default.aspx in
            ' the browser with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & " "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim idField As HiddenField = BuildControlHdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim errorPanel As Panel = BuildControlPnlError()
            parser.AddParsedSubObject(errorPanel)
            ' The table markup is split across literals placed around the builders, so the table,
            ' thead and tbody tags opened here are closed by later literals. Editing one literal
            ' means keeping the tags balanced with the others.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As Label = BuildControlLbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As Label = BuildControlLblInform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIDBox As TextBox = BuildControlTxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            Dim studentIDRequired As RequiredFieldValidator = BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIDRequired)
            ' The path is absolute, so the lookup only resolves when the site runs under
            ' /velveRia. lookup=Y is passed to Search.aspx.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As Button = BuildControlBtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>      " & vbCrLf & vbCrLf & "           " & vbCrLf & "              "))
            ' The display panel's rows go into the same tbody, after the student ID row.
            Dim displayPanel As Panel = BuildControlPnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</tbody>            " & vbCrLf & "        </table>      " & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal page As myfinance_students_balfwd_aspx)
            ' The master file must be set during initialization, before the content template is
            ' added. The mainContent key must match a ContentPlaceHolder ID in Finance.master.
            page.MasterPageFile = "~/myFinance/Finance.master"
            page.Title = "Untitled Page"
            ' Culture is set before any control is built, so later steps see it.
            Me.InitializeCulture()
            ' The template is not run here; it is instantiated when the master page builds that
            ' placeholder.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildControlContent1)))
            Dim parser As IParserAccessor = page
            ' Adds only whitespace, since a page with a master holds nothing else outside its
            ' content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: base initialization first, then the string resource pointer, then the
            ' control tree, then the file dependencies, and request validation last.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked for
            ' markup when first read. A post that contains markup raises an error instead of
            ' reaching the handlers.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1420329668
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Delegates straight to the base request pipeline.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the cashier's student balance page inside iCash.master. The user types a student ID and
' presses Display, whose click goes to the inherited btnFind_Click after the Validator group is
' checked. Every control that shows results sits in pnlDisplay, hidden at start. These are
' read-only boxes for name, class, term, year and fee figures, a photo, and a paged grid of
' payments whose page changes go to grd_PageIndexChanging. Error text goes into lblError inside
' pnlError, also hidden at start. Each builder stores its control in an inherited field of the
' same name, which is how base-class code reaches it.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mycashier_balancedetails_aspx
        Inherits myCashier_BalanceDetails
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances: the first constructor fills the resource and dependency fields,
        ''' and later ones skip that step.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myCashier/BalanceDetails.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots, for the page, iCash.master and their two
                ' code files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myCashier/BalanceDetails.aspx"
                dependencies(1) = "~/myCashier/iCash.master"
                dependencies(2) = "~/myCashier/iCash.master.vb"
                dependencies(3) = "~/myCashier/BalanceDetails.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' 30,000,000 seconds divided by 86,400 is about 347 days, and the value is set again
            ' for every new instance.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim result As New HiddenField()
            ' As a HiddenField it renders an input whose value comes back to the server with each
            ' postback.
            hdnID = result
            result.TemplateControl = Me
            result.ID = "hdnID"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim result As New Label()
            lblError = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lblError"
            ' With view state off, text set on one request is not kept on the next postback, so an
            ' old error message doesn't reappear unless code sets it again.
            result.EnableViewState = False
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim result As New Panel()
            pnlError = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlError"
            ' While the panel is hidden nothing inside it renders, lblError included, so code must
            ' show the panel for an error to appear.
            result.Visible = False
            Dim parser As IParserAccessor = result
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim result As New Label()
            lbTable = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lbTable"
            result.Text = "Check Student's Balance Details"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim result As New Label()
            lblinform = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lblinform"
            result.Text = "Detailed Current Student Fees Status"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim result As New TextBox()
            txtStudentID = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtStudentID"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim result As New RequiredFieldValidator()
            RequiredFieldValidator2 = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "RequiredFieldValidator2"
            ' Refers to the text box by its ID, which lives in the same naming container as the
            ' validator.
            result.ControlToValidate = "txtStudentID"
            result.ErrorMessage = "Required"
            ' Shares the group Validator with btnFind, so only that button triggers this check. An
            ' empty ID stops the postback in the browser when the validation script runs.
            result.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = result
            ' The * shows beside the box when the check fails, and Required is the text a
            ' validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim result As New Button()
            btnFind = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "btnFind"
            result.Text = "Display"
            result.ValidationGroup = "Validator"
            result.CssClass = "button"
            ' On the server the Validator group is checked first and the click fires anyway, so
            ' btnFind_Click must test Page.IsValid before using the ID.
            AddHandler result.Click, AddressOf btnFind_Click
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As Label
            Dim result As New Label()
            lblPSchInfo = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "lblPSchInfo"
            result.Text = "Basic Info"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim result As New TextBox()
            txtName = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtName"
            ' The server ignores posted values for a read-only TextBox and keeps its Text in view
            ' state. What code writes here survives postbacks, and edits made in the browser have
            ' no effect.
            result.ReadOnly = True
            ' 238 pixels, the same as txtClass, so the name and class boxes line up.
            result.Width = New Unit(238.0R, UnitType.Pixel)
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlimgPicture() As System.Web.UI.WebControls.Image
            Dim result As New System.Web.UI.WebControls.Image()
            imgPicture = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "imgPicture"
            result.Visible = True
            result.AlternateText = "No Student Photo"
            ' The ~ path resolves from the application root, so this placeholder image shows until
            ' code sets another URL. AlternateText covers a missing file.
            result.ImageUrl = "~/images/nologo.jpg"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtClass() As TextBox
            Dim result As New TextBox()
            txtClass = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtClass"
            result.ReadOnly = True
            result.Width = New Unit(238.0R, UnitType.Pixel)
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTerm() As TextBox
            Dim result As New TextBox()
            txtTerm = result
            result.ApplyStyleSheetSkin(Me)
            ' Unlike txtName and txtClass, no width is set, so its size comes from the browser or
            ' a skin.
            result.ID = "txtTerm"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAccyear() As TextBox
            Dim result As New TextBox()
            txtAccyear = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtAccyear"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim result As New Label()
            Label1 = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "Label1"
            result.Text = "Current Balance Info"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBBF() As TextBox
            Dim result As New TextBox()
            txtBBF = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtBBF"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As BoundField
            Dim result As New BoundField()
            result.HeaderText = "Payment Date"
            result.DataField = "PaymentDate"
            ' Day and month names follow the current culture. The space after the colon is a
            ' literal, so each cell starts with a space, then the short day name, a comma, the day
            ' number without a leading zero, a dot, the full month name and the four-digit year in
            ' brackets.
            result.DataFormatString = "{0: ddd, d. MMMM (yyyy)}"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As BoundField
            Dim result As New BoundField()
            result.HeaderText = "Amount"
            ' No format string, so Amount prints with its type's default text form in the current
            ' culture.
            result.DataField = "Amount"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As BoundField
            Dim result As New BoundField()
            result.HeaderText = "Receipt No"
            result.DataField = "ReceiptNo"
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim dateField As BoundField = __BuildControl__control3()
            __ctrl.Add(dateField)
            Dim amountField As BoundField = __BuildControl__control4()
            __ctrl.Add(amountField)
            Dim receiptField As BoundField = __BuildControl__control5()
            __ctrl.Add(receiptField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim result As New GridView()
            grd = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "grd"
            ' Only the three payment columns show, in the order date, amount, receipt number.
            result.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' Each bound row must carry a StudentID column, even though none is displayed, or
            ' binding throws. DataKeys then holds each row's StudentID.
            result.DataKeyNames = keyNames
            result.AllowPaging = True
            ' 50 rows per page: 120 payments would give three pages of 50, 50 and 20, and the
            ' pager appears only when there are more than 50 rows.
            result.PageSize = 50
            __BuildControl__control2(result.Columns)
            ' No data source control is attached, so the page changes only through
            ' grd_PageIndexChanging. The grid itself neither sets the new index nor rebinds.
            AddHandler result.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTermFees() As TextBox
            Dim result As New TextBox()
            txtTermFees = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtTermFees"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTotTermFees() As TextBox
            Dim result As New TextBox()
            txtTotTermFees = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtTotTermFees"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFeesPaid() As TextBox
            Dim result As New TextBox()
            txtFeesPaid = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtFeesPaid"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCurrentBal() As TextBox
            Dim result As New TextBox()
            txtCurrentBal = result
            result.ApplyStyleSheetSkin(Me)
            result.ID = "txtCurrentBal"
            result.ReadOnly = True
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim result As New Panel()
            pnlDisplay = result
            result.TemplateControl = Me
            result.ApplyStyleSheetSkin(Me)
            result.ID = "pnlDisplay"
            ' Hidden at start, so none of the result fields render until code shows the panel.
            result.Visible = False
            Dim parser As IParserAccessor = result
            ' The header's colspan 3 gives the table three columns, and the third holds the
            ' payments grid further down.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""3"">" & vbCrLf & "                    "))
            Dim infoLabel As Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "               " & vbCrLf & "            </tr>" & vbCrLf & "           " & vbCrLf & "        </thead>          " & vbCrLf & "                <tbody>                " & vbCrLf & "                <tr>" & vbCrLf & "                <td> Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            ' The resource blocks follow on without gaps. 95471 plus 473 is 95944, where the next
            ' block starts, and so on up to 96742 plus 302, which is 97044, the block after the
            ' panel. Changing one block's length shifts every later offset.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95471, 473, True))
            Dim picture As System.Web.UI.WebControls.Image = __BuildControlimgPicture()
            parser.AddParsedSubObject(picture)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95944, 405, True))
            Dim classBox As TextBox = __BuildControltxtClass()
            parser.AddParsedSubObject(classBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>Current Term</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim termBox As TextBox = __BuildControltxtTerm()
            parser.AddParsedSubObject(termBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                <tr>" & vbCrLf & "                <td>Current Academic Year</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim yearBox As TextBox = __BuildControltxtAccyear()
            parser.AddParsedSubObject(yearBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(96349, 393, True))
            Dim balanceLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(balanceLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(96742, 302, True))
            Dim bbfBox As TextBox = __BuildControltxtBBF()
            parser.AddParsedSubObject(bbfBox)
            ' rowspan 5 makes the payments grid cell cover this row and the next four (Fees for
            ' Term, Total Fees to Pay, Total Fees Paid and Current Balance), so those rows have
            ' one cell fewer.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td rowspan=""5"" valign=""top"">" & vbCrLf & "                    "))
            Dim paymentsGrid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(paymentsGrid)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                <td>Fees for Term</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim termFeesBox As TextBox = __BuildControltxtTermFees()
            parser.AddParsedSubObject(termFeesBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                  <tr>" & vbCrLf & "                <td>Total Fees to Pay</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim totalFeesBox As TextBox = __BuildControltxtTotTermFees()
            parser.AddParsedSubObject(totalFeesBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>   " & vbCrLf & "                <tr>" & vbCrLf & "                <td>Total Fees Paid</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim feesPaidBox As TextBox = __BuildControltxtFeesPaid()
            parser.AddParsedSubObject(feesPaidBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>     " & vbCrLf & "                 " & vbCrLf & "                                      " & vbCrLf & "                <tr>" & vbCrLf & "                <td>Current Balance</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim currentBalBox As TextBox = __BuildControltxtCurrentBal()
            parser.AddParsedSubObject(currentBalBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 " & vbCrLf & "                 </tbody>" & vbCrLf & "              </table>" & vbCrLf & "              "))
            Return result
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The relative path resolves against this page's folder, so ../Scripts/Scripts.js from
            ' ~/myCashier/BalanceDetails.aspx means ~/Scripts/Scripts.js.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim hiddenId As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' The error panel comes before the search table, so a shown error appears above the
            ' Student ID field.
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th>" & vbCrLf & "                    </tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </thead>" & vbCrLf & "            " & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIdBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            Dim studentIdValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIdValidator)
            ' Search runs only in the browser. It calls popSecondaryLarge with the cashier Search
            ' page and lookup=Y, and that function must come from a script loaded on the page,
            ' such as Scripts.js above.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myCashier/Search.aspx?lookup=Y')"">" & vbCrLf & "    Search</a>" & vbCrLf))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>    " & vbCrLf & "<tr><td colspan=""2""></td></tr>" & vbCrLf & "</table>" & vbCrLf))
            ' Built after the search controls, so results render below them.
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97044, 283, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mycashier_balancedetails_aspx)
            __ctrl.MasterPageFile = "~/myCashier/iCash.master"
            ' Keeps the scroll position after Display or a payments page change posts back.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' mainContent must exist as a ContentPlaceHolder in iCash.master, and it is the only
            ' placeholder this page fills.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            ' Only the whitespace around the Content block.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before the tree is built, since the results panel and the closing block read
            ' their markup from the resource through this pointer.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the four files as dependencies of the response.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Later reads of form, query string or cookie values that look like markup throw
            ' rather than return, and that includes the typed student ID.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1664453908
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' The base page runs the lifecycle: post data is loaded into the text box and hidden
            ' field before the Display click or page change is raised.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

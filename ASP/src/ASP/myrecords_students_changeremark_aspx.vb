' Builds the control tree for a page that sets remarks for a student. The page has a Student ID
' row with a Find button, a hidden panel of year, term, remark type and remark lists with a Save
' button, and a grid of remarks with a delete link on each row. FrameworkInitialize runs
' __BuildControlTree, which sets the master page and registers the headContent and mainContent
' templates. Each template method calls the smaller __BuildControl methods, stores each new
' control in its inherited field, and adds it between literal markup in page order. Button, list
' and grid events go to handlers in the base class, and the grid cells are filled by the
' __DataBind methods during data binding.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Every handler wired here (btnFind_Click, btnSave_Click, grd_Delete and the three
    ''' SelectedIndexChanged handlers) is inherited from myRecords_Students_ChangeRemark. This class
    ''' only creates controls and assigns them to the inherited fields those handlers use.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_changeremark_aspx
        Inherits myRecords_Students_ChangeRemark
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor run so later instances skip building the dependency list.
        ''' Being Shared, it lasts for the life of the application domain, not one request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize.
        ''' CreateResourceBasedLiteralControl later reads a block of page markup from that resource
        ''' by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list of files whose change should invalidate this page. It is built
        ''' once and added to every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every construction, outside the one-time guard, because it belongs to the
            ' instance rather than the shared state.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Students/ChangeRemark.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' New String(3) makes four slots, indices 0 to 3, one for each file below: the
                ' page, the master page and their two code files.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myRecords/Students/ChangeRemark.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/ChangeRemark.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds. It is set on every construction, outside the
            ' guard, so each instance gets a limit far above the default.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            ' Each builder follows the same steps: create the control, store it in the inherited
            ' field so base-class handlers can reach it, set TemplateControl and ID, then return
            ' it for the caller to add to its parent.
            Dim ctl As ScriptManager = New ScriptManager()
            ScriptManager1 = ctl
            ctl.TemplateControl = Me
            ctl.ID = "ScriptManager1"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctl As HiddenField = New HiddenField()
            hdnID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnID"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Fills the headContent placeholder with whitespace, ScriptManager1, hdnID and the
            ' script include, in that order.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim manager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hidden)
            ' The script path is relative and the browser resolves it against the page URL. From
            ' /velveRia/myRecords/Students/ it reaches /velveRia/Scripts/Scripts.js. Moving the
            ' page breaks it. popSecondaryLarge, used by the Search link, comes from this file.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctl As Label = New Label()
            lblError = ctl
            ' Only lblError turns view state off. Text set on one request is therefore gone after
            ' the next postback unless code sets it again.
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblError"
            ctl.EnableViewState = False
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctl As Panel = New Panel()
            pnlError = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlError"
            ' Hidden at first, so the error block below renders only after code makes the panel
            ' visible.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            ' lblError sits between this literal and the next one, inside the list of the
            ' system-message block.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctl As Label = New Label()
            lbTable = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbTable"
            ctl.Text = "Set Specific Remark for Student"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctl As Label = New Label()
            lblinform = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblinform"
            ctl.Text = "Columns marked (*) are Required"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim ctl As TextBox = New TextBox()
            txtStudentID = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtStudentID"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator4 = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator4"
            ' ControlToValidate takes an ID string, which must match the ID set in
            ' __BuildControltxtStudentID; renaming one without the other breaks validation.
            ctl.ControlToValidate = "txtStudentID"
            ctl.ErrorMessage = "Required"
            ' Find, Save and all four validators share the group Validator. Clicking Save
            ' therefore also checks that the Student ID box is filled.
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            ' The inner '*' is the text shown beside the field when validation fails. ErrorMessage
            ' is what a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim ctl As Button = New Button()
            btnFind = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnFind"
            ctl.Text = "Find"
            ctl.ValidationGroup = "Validator"
            ctl.CssClass = "button"
            ' Find posts back and runs the inherited btnFind_Click, but only once group Validator
            ' has passed.
            AddHandler ctl.Click, AddressOf btnFind_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As TextBox
            Dim ctl As TextBox = New TextBox()
            txtName = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtName"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            ' A ReadOnly TextBox ignores the posted value, so the name shown can only come from
            ' server code.
            ctl.ReadOnly = True
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpAcademicYear() As DropDownList
            Dim ctl As DropDownList = New DropDownList()
            drpAcademicYear = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "drpAcademicYear"
            ctl.DataTextField = "AcademicYear"
            ctl.DataValueField = "YearID"
            ' Each new selection posts back at once and runs the inherited
            ' drpAcademicYear_SelectedIndexChanged. MaintainScrollPositionOnPostBack, set in
            ' __BuildControlTree, keeps the page from jumping to the top on these postbacks.
            ctl.AutoPostBack = True
            AddHandler ctl.SelectedIndexChanged, AddressOf drpAcademicYear_SelectedIndexChanged
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblDef() As Label
            Dim ctl As Label = New Label()
            lblDef = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblDef"
            ctl.Text = "Term:"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' Placeholder entry '-' has an empty Value. A RequiredFieldValidator with its default
            ' empty InitialValue treats that as no choice, so leaving '-' selected fails
            ' validation.
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopTerm() As DropDownList
            Dim ctl As DropDownList = New DropDownList()
            dopTerm = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopTerm"
            ' With AppendDataBoundItems off, binding dopTerm clears its Items. The '-' entry
            ' therefore lasts only until terms are bound.
            ctl.AppendDataBoundItems = False
            ctl.DataTextField = "TermName"
            ctl.DataValueField = "TermID"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.AutoPostBack = True
            __BuildControl__control2(ctl.Items)
            ' A term change posts back at once and runs the inherited
            ' dopTerm_SelectedIndexChanged.
            AddHandler ctl.SelectedIndexChanged, AddressOf dopTerm_SelectedIndexChanged
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator3 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator3"
            ' Watches dopTerm, so a term whose value is empty, such as '-', counts as missing.
            ctl.ControlToValidate = "dopTerm"
            ctl.ErrorMessage = "RequiredFieldValidator"
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbClassCat() As Label
            Dim ctl As Label = New Label()
            lbClassCat = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lbClassCat"
            ctl.Text = "Remark Type:"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopRemarkType() As DropDownList
            Dim ctl As DropDownList = New DropDownList()
            dopRemarkType = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopRemarkType"
            ' Here the '-' entry stays first and bound rows are added after it. Binding again
            ' without clearing Items adds the same rows a second time.
            ctl.AppendDataBoundItems = True
            ctl.DataTextField = "RemarkName"
            ctl.DataValueField = "RemarkID"
            ctl.Width = New Unit(225.0R, UnitType.Pixel)
            ctl.AutoPostBack = True
            __BuildControl__control4(ctl.Items)
            ' A remark type change posts back at once and runs the inherited
            ' dopRemarkType_SelectedIndexChanged.
            AddHandler ctl.SelectedIndexChanged, AddressOf dopRemarkType_SelectedIndexChanged
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator2 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator2"
            ctl.ControlToValidate = "dopRemarkType"
            ctl.ErrorMessage = "RequiredFieldValidator"
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRemark() As Label
            Dim ctl As Label = New Label()
            lblRemark = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblRemark"
            ctl.Text = "Remark"
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control7()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopRemarkDetail() As DropDownList
            ' Unlike the other three lists, dopRemarkDetail has no AutoPostBack and no handler.
            ' Its choice reaches the server only when another control posts the form.
            Dim ctl As DropDownList = New DropDownList()
            dopRemarkDetail = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "dopRemarkDetail"
            ' Same rule as dopRemarkType: '-' stays first and bound remarks follow it, so a rebind
            ' needs Items cleared to avoid duplicates.
            ctl.AppendDataBoundItems = True
            ctl.DataTextField = "Remark"
            ctl.DataValueField = "DetailID"
            ctl.Width = New Unit(225.0R, UnitType.Pixel)
            __BuildControl__control6(ctl.Items)
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator1 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "RequiredFieldValidator1"
            ctl.ControlToValidate = "dopRemarkDetail"
            ctl.ErrorMessage = "RequiredFieldValidator"
            ctl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctl As Button = New Button()
            btnSave = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnSave"
            ctl.Text = "Save"
            ctl.CssClass = "button"
            ctl.ValidationGroup = "Validator"
            ' The width is written as a raw style attribute rather than through the Width
            ' property, so skins and Width settings do not affect it.
            CType(ctl, IAttributeAccessor).SetAttribute("style", "width: 42px")
            ' Save runs the inherited btnSave_Click only after group Validator passes, which
            ' includes the Student ID box and the three lists in this panel.
            AddHandler ctl.Click, AddressOf btnSave_Click
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim ctl As Panel = New Panel()
            pnlDisplay = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlDisplay"
            ' Hidden at first, so the lists and Save render only after code sets Visible. While
            ' the panel is hidden, the validators inside it report valid and do not block Find.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            ' Builds a two-column table row by row: name, academic year, term, remark type and
            ' remark. Each label cell is followed by its control and, for the last three rows, a
            ' '*' validator.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">       " & vbCrLf & "        <tbody>   " & vbCrLf & "        <tr>" & vbCrLf & "        <td>Name</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim nameBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        </tr>     " & vbCrLf & "<tr>" & vbCrLf & "<td>Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim yearList As DropDownList = __BuildControldrpAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "          <tr>" & vbCrLf & "                    <td>"))
            Dim termLabel As Label = __BuildControllblDef()
            parser.AddParsedSubObject(termLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>                    " & vbCrLf & "                    "))
            Dim termList As DropDownList = __BuildControldopTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "               </tr>" & vbCrLf & "           <tr>" & vbCrLf & "                <td>"))
            Dim remarkTypeLabel As Label = __BuildControllbClassCat()
            parser.AddParsedSubObject(remarkTypeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim remarkTypeList As DropDownList = __BuildControldopRemarkType()
            parser.AddParsedSubObject(remarkTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim remarkTypeValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(remarkTypeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>            " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim remarkLabel As Label = __BuildControllblRemark()
            parser.AddParsedSubObject(remarkLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                   "))
            Dim remarkDetailList As DropDownList = __BuildControldopRemarkDetail()
            parser.AddParsedSubObject(remarkDetailList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim remarkDetailValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(remarkDetailValidator)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "           " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The markup after the Save button is not written as an inline string here. It is read
            ' from the page's string resource by offset and length, so that resource must be set
            ' before this runs.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(191554, 310, True))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            ' DataBoundLiteralControl(2, 1) holds two fixed strings and one bound slot, rendered
            ' as static 0, bound 0, static 1. For example, the cell reads newline-and-spaces, then
            ' the looked-up text, then newline-and-spaces.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            ' The binding handler fills slot 0 each time the row's template is data-bound.
            AddHandler literal.DataBinding, AddressOf __DataBind__control11
            Return literal
        End Function

        ''' <summary>
        ''' Runs once for each grid row when that row's literal raises DataBinding.
        ''' </summary>
        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
            ' MyBase.Eval reads RemarkDetailID from the current row's data item and works only
            ' during data binding. Convert.ToString turns a null result into an empty string.
            literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.RemarkDetailRemark(MyBase.Eval("RemarkDetailID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control11()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' The template calls __BuildControl__control10 again for every row, so each row gets
            ' its own literal and its own DataBinding handler.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "Remark Type"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        ''' <summary>
        ''' Same per-row binding as __DataBind__control11, but the value goes into the Remark
        ''' column.
        ''' </summary>
        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
            ' Uses the same RemarkDetailID key as the first column, passed to RemarkDetailName
            ' instead of RemarkDetailRemark.
            literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.RemarkDetailName(MyBase.Eval("RemarkDetailID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control14()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
            field.HeaderText = "Remark"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LinkButton
            Dim ctl As LinkButton = New LinkButton()
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ' Every row uses the ID lbtnDelete. Each GridView row is its own naming container, so
            ' the rendered IDs still differ from row to row.
            ctl.ID = "lbtnDelete"
            ' If the user cancels the browser confirm, the script returns false and no postback
            ' happens.
            ctl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' CommandName Delete makes the GridView raise RowDeleting for the clicked row, which
            ' runs the inherited grd_Delete.
            ctl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctl
            ' The icon path is absolute and assumes the site runs under /velveRia. The Search link
            ' below makes the same assumption.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control17()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As DataControlFieldCollection)
            ' Fixes the column order: Remark Type, Remark, then Delete. The headers are set in
            ' each field builder.
            Dim remarkTypeField As TemplateField = __BuildControl__control9()
            __ctrl.Add(remarkTypeField)
            Dim remarkField As TemplateField = __BuildControl__control12()
            __ctrl.Add(remarkField)
            Dim deleteField As TemplateField = __BuildControl__control15()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctl As GridView = New GridView()
            grd = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "grd"
            ' Columns come only from the three template fields, never from the data source's own
            ' fields.
            ctl.AutoGenerateColumns = False
            Dim grid As GridView = ctl
            ' New String(2) gives three slots. Each row's DataKeys entry then carries
            ' RemarkDetailID, StudentID and TermID, read from the bound data, so the data source
            ' must supply all three.
            Dim keyNames As String() = New String(2) {}
            keyNames(0) = "RemarkDetailID"
            keyNames(1) = "StudentID"
            keyNames(2) = "TermID"
            grid.DataKeyNames = keyNames
            __BuildControl__control8(ctl.Columns)
            ' Only RowDeleting is wired. A delete click does nothing further unless the inherited
            ' grd_Delete handles it.
            AddHandler ctl.RowDeleting, AddressOf grd_Delete
            Return ctl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' Fills the mainContent placeholder in page order: error panel, Student ID table,
            ' display panel, spacer, then the remark grid.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "     <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            ' The Student ID cell holds the text box, its validator, the Search link and the Find
            ' button, in that order.
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "    <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIDBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            Dim studentIDValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(studentIDValidator)
            ' The popup opens Search.aspx with lookup=Y through popSecondaryLarge. That function
            ' exists only if the headContent script include loaded.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "    " & vbCrLf & "    </table>" & vbCrLf & "    "))
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' grd sits outside pnlDisplay, so it can render even while the panel of lists is
            ' hidden.
            Dim remarkGrid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(remarkGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_changeremark_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            ' The master page must define placeholders matching the headContent and mainContent
            ' keys passed to AddContentTemplate below.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is set before the content templates are registered, so it is in place before
            ' any control in them is built.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            ' With a master page, the page contributes only these whitespace literals directly.
            ' All visible content comes from the two templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before building the tree, because pnlDisplay reads
            ' markup from it through CreateResourceBasedLiteralControl.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Attaches the shared list of four files, so a change to the page, master page or
            ' either code file invalidates this page.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Marks the request collections for validation. Later reads of form or query values
            ' throw if they hold markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value for this page type. ASP.NET mixes it into view state checks,
            ' so changing it would invalidate view state posted before the change.
            Return 1577191537
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Passes the request straight to the base page. Implementing IHttpHandler lets ASP.NET
            ' route requests for this path to the class.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

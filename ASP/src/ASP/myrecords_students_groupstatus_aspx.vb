' Builds the control tree for a page where the user picks a group type and a group, then records a
' new status for that group with an effective date, an optional expiry date and notes. The
' constructor fills shared, once-only state (the dependency list) and sets the script timeout.
' FrameworkInitialize then calls __BuildControlTree, which registers a template for the
' "mainContent" region. That template calls the individual builder functions, each of which
' creates a control, stores it in the matching base-class field and returns it for its parent to
' add. Four required-field validators and the Submit button share the "Validator" group, so a
' submit is refused until the group type, group, status and effective date are all filled.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class that extends myRecords_Students_groupStatus. Every builder below assigns its new
    ''' control to a field of that base type, so handlers such as btnSubmit_Click and
    ''' dopGroupType_SelectedIndexChanged can read the controls after the tree is built.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_groupstatus_aspx
        Inherits Global.myRecords_Students_groupStatus

        ''' <summary>
        ''' Shared by every instance of the page. It flips to True after the first constructor run,
        ''' so the dependency array is built only once per application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds Nothing, and is passed to SetStringResourcePointer in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths, created once in the constructor and re-added
        ''' to each new page instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Runs for every request, because each request gets a new page object. Only the first run
        ''' fills the shared fields; later runs just set the virtual path and the timeout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set before the shared-state check, so every instance knows its own app-relative
            ' path, not just the first one.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Students/groupStatus.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' A VB array bound of 3 gives four slots, indexes 0 to 3, which matches the four
                ' paths below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Students/groupStatus.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/groupStatus.aspx.cs"
                ' Converts the virtual paths into the object that AddWrappedFileDependencies later
                ' attaches to each page instance.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every instance, outside the once-only block. Server.ScriptTimeout is in
            ' seconds, so 30,000,000 is about 347 days.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Hidden field that round-trips a value between the browser and the server across
        ''' postbacks. It is the first child added to the content region.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Label that shows the error text inside pnlError.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, any error text set during one request does not come back on the
            ' next postback. It has to be set again each time it should show.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Error box that wraps lblError in a definition-list block. It starts hidden, so it
        ''' renders nothing until code sets Visible to True.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' The static HTML before and after the label is added as literal children. As a
            ' result, the label's text lands inside the ul of the error message.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As Label
            Dim ctrl As New Label()
            lblPSchInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPSchInfo"
            ctrl.Text = "Group Identification"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim ctrl As New Label()
            Label3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label3"
            ctrl.Text = "Group Type:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder first entry for the group-type list. Its empty Value is what lets
        ''' RequiredFieldValidator2 fail while it is selected, since that validator's default
        ''' InitialValue is also an empty string.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Text = "Gender"
            item.Value = "Gender"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "Class"
            item.Value = "Class"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Text = "Level"
            item.Value = "Level"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Text = "House"
            item.Value = "House"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As New ListItem()
            item.Text = "Dormitory"
            item.Value = "Dormitory"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Text = "Program"
            item.Value = "Program"
            Return item
        End Function

        ''' <summary>
        ''' Adds the items in a fixed order, so "-Choose-" sits at index 0 and is selected by
        ''' default, followed by Gender, Class, Level, House, Dormitory and Program.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim chooseItem As ListItem = __BuildControl__control3()
            __ctrl.Add(chooseItem)
            Dim genderItem As ListItem = __BuildControl__control4()
            __ctrl.Add(genderItem)
            Dim classItem As ListItem = __BuildControl__control5()
            __ctrl.Add(classItem)
            Dim levelItem As ListItem = __BuildControl__control6()
            __ctrl.Add(levelItem)
            Dim houseItem As ListItem = __BuildControl__control7()
            __ctrl.Add(houseItem)
            Dim dormitoryItem As ListItem = __BuildControl__control8()
            __ctrl.Add(dormitoryItem)
            Dim programItem As ListItem = __BuildControl__control9()
            __ctrl.Add(programItem)
        End Sub

        ''' <summary>
        ''' Group-type selector. Its items are the fixed list above, and it is wired to post back
        ''' and raise dopGroupType_SelectedIndexChanged whenever the user changes the choice.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopGroupType() As DropDownList
            Dim ctrl As New DropDownList()
            dopGroupType = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopGroupType"
            ' AppendDataBoundItems keeps the static items in place if the list is ever data-bound.
            ' Bound rows would be added after "-Choose-" instead of replacing it.
            ctrl.AppendDataBoundItems = True
            ' AutoPostBack makes the browser submit the form right away when the selection
            ' changes, so the server-side handler below runs without a button click.
            ctrl.AutoPostBack = True
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopGroupType_SelectedIndexChanged
            Return ctrl
        End Function

        ''' <summary>
        ''' Blocks submission while dopGroupType still has the empty-valued "-Choose-" selected. The
        ''' literal "*" child is the marker shown next to the list in place of the ErrorMessage.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "dopGroupType"
            ctrl.ErrorMessage = "Required"
            ' Only buttons in the same "Validator" group trigger this check. A postback from a
            ' control outside the group skips it, and dopGroupType has no ValidationGroup set.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel5() As Label
            Dim ctrl As New Label()
            Label5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label5"
            ctrl.Text = "Group Detail:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Seeds dopGroup with only the "-Choose-" placeholder. Any real groups must come from data
        ''' binding, using GroupText as the display text and GroupID as the value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
            Dim chooseItem As ListItem = __BuildControl__control11()
            __ctrl.Add(chooseItem)
        End Sub

        ''' <summary>
        ''' Group list. It has no AutoPostBack, so a change here waits for the next submit. With
        ''' AppendDataBoundItems set, repeated binding adds rows after the existing ones rather than
        ''' replacing them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopGroup() As DropDownList
            Dim ctrl As New DropDownList()
            dopGroup = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopGroup"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "GroupText"
            ctrl.DataValueField = "GroupID"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            __BuildControl__control10(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Requires a real group to be chosen. Selecting "-Choose-" (value "") fails the check,
        ''' just as with the group-type list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "dopGroup"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Visible panel with the group selection table. Its children are added in document order:
        ''' header label, group-type row with list and validator, then group row with list and
        ''' validator.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As Panel
            Dim ctrl As New Panel()
            pnlDisplay = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlDisplay"
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' Static table markup sits between the controls as LiteralControl children. Reordering
            ' the AddParsedSubObject calls would reorder the rendered HTML.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist""> " & vbCrLf & "<thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
            Dim infoLabel As Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>           " & vbCrLf & "        </thead> " & vbCrLf & "        <tbody>               " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            Dim groupTypeLabel As Label = __BuildControlLabel3()
            parser.AddParsedSubObject(groupTypeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim groupTypeList As DropDownList = __BuildControldopGroupType()
            parser.AddParsedSubObject(groupTypeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim groupTypeValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(groupTypeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim groupLabel As Label = __BuildControlLabel5()
            parser.AddParsedSubObject(groupLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim groupList As DropDownList = __BuildControldopGroup()
            parser.AddParsedSubObject(groupList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim groupValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(groupValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>           " & vbCrLf & "                 " & vbCrLf & "                " & vbCrLf & "                 </tbody>  " & vbCrLf & "                                             " & vbCrLf & "  </table>  " & vbCrLf & "  " & vbCrLf & " "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblAInfo() As Label
            Dim ctrl As New Label()
            lblAInfo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAInfo"
            ctrl.Text = "New Status Details"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblDorm() As Label
            Dim ctrl As New Label()
            lblDorm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDorm"
            ctrl.Text = "New Status"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As ListItemCollection)
            Dim chooseItem As ListItem = __BuildControl__control13()
            __ctrl.Add(chooseItem)
        End Sub

        ''' <summary>
        ''' Status list. It starts with only "-Choose-"; bound rows use StatusName as the text and
        ''' StatusID as the value, and are appended after the placeholder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopStatus() As DropDownList
            Dim ctrl As New DropDownList()
            dopStatus = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopStatus"
            ctrl.DataTextField = "StatusName"
            ctrl.DataValueField = "StatusID"
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            __BuildControl__control12(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Requires a status other than the empty-valued placeholder before the submit can go
        ''' through.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlreqStatus() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqStatus = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqStatus"
            ctrl.ControlToValidate = "dopStatus"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Effective-date picker. ReadOnly is set to True on it, and it is the target of reqDFrom
        ''' below.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbdpEffectiveDate() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            bdpEffectiveDate = ctrl
            CType(ctrl, Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, Control).ID = "bdpEffectiveDate"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        ''' <summary>
        ''' The effective date is required. The validator targets the picker by its ID
        ''' "bdpEffectiveDate", so renaming that ID would break this link.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlreqDFrom() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            reqDFrom = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDFrom"
            ctrl.ControlToValidate = "bdpEffectiveDate"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Expiry-date picker. No validator targets it, so the form can be submitted with it empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbdpExpiry() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As New BasicFrame.WebControls.BasicDatePicker()
            bdpExpiry = ctrl
            CType(ctrl, Control).ApplyStyleSheetSkin(Me)
            CType(ctrl, Control).ID = "bdpExpiry"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Free-text notes box, five rows high, with no validator, so the notes are optional.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As TextBox
            Dim ctrl As New TextBox()
            txtNotes = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNotes"
            ctrl.Rows = 5
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(232.0R, UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Submit button. Because it is in the "Validator" group, clicking it runs all four
        ''' required checks first: group type, group, status and effective date.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As Button
            Dim ctrl As New Button()
            btnSubmit = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmit"
            ctrl.Text = "Submit"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            ' btnSubmit_Click is attached here and is raised on the postback from this button.
            AddHandler ctrl.Click, AddressOf btnSubmit_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Panel holding the new-status form: status list, the two date pickers, notes, Submit, and
        ''' a plain HTML Back button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlPanel1() As Panel
            Dim ctrl As New Panel()
            Panel1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Panel1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">    " & vbCrLf & "                               " & vbCrLf & "                 <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""2"">" & vbCrLf & "                    "))
            Dim infoLabel As Label = __BuildControllblAInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead> " & vbCrLf & "        <tr>" & vbCrLf & "                 <td>"))
            Dim statusLabel As Label = __BuildControllblDorm()
            parser.AddParsedSubObject(statusLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim statusList As DropDownList = __BuildControldopStatus()
            parser.AddParsedSubObject(statusList)
            Dim statusValidator As RequiredFieldValidator = __BuildControlreqStatus()
            parser.AddParsedSubObject(statusValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Effective Date</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim effectiveDatePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControlbdpEffectiveDate()
            parser.AddParsedSubObject(effectiveDatePicker)
            Dim effectiveDateValidator As RequiredFieldValidator = __BuildControlreqDFrom()
            parser.AddParsedSubObject(effectiveDateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "                 </tr>" & vbCrLf & "        <tr>" & vbCrLf & "                 <td>Expires on</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim expiryPicker As BasicFrame.WebControls.BasicDatePicker = __BuildControlbdpExpiry()
            parser.AddParsedSubObject(expiryPicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & "                 <td>Notes</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim notesBox As TextBox = __BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "                 </tr>" & vbCrLf & "                 <tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim submitButton As Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            ' The Back button is raw HTML, not a server control. It sends the browser to
            ' Default.aspx on the client side, with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "            " & vbCrLf & "        </table>  " & vbCrLf & "         "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the "mainContent" region in this order: script include, hidden field, error panel,
        ''' selection panel, status panel. That order is the order they render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim idField As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(idField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl("    " & vbCrLf))
            Dim displayPanel As Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & " "))
            Dim statusPanel As Panel = __BuildControlPanel1()
            parser.AddParsedSubObject(statusPanel)
            parser.AddParsedSubObject(New LiteralControl("                      " & vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets page-level options, then registers the content template. The master page path is
        ''' given here, so the template is only placed into a master-page region named
        ''' "mainContent".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_groupstatus_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The template is only registered at this point. __BuildControlContent1 runs when the
            ' master page instantiates the region, and that is when the field-assigning builders
            ' above execute.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The order matters. The base initialization runs first, then the tree is built, and the
        ''' file dependencies and input validation are applied afterwards.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for form, query-string and cookie values. They are
            ' checked when code first reads them, and markup-like input raises an exception.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed integer that identifies this page type to the framework.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -467317689
        End Function

        ''' <summary>
        ''' Adds no behavior of its own and hands the request straight to the base page pipeline.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds and serves the guardian information form of a student record, rendered inside the
' "mainContent" placeholder of the iRecord master page. The constructor sets the page's path and,
' on the first call only, builds the list of files the page depends on. FrameworkInitialize then
' calls __BuildControlTree, which registers __BuildControlContent1 as the content template. That
' template calls one builder per control and places literal HTML between them, so the order of the
' calls fixes both the markup and the control order. Each builder stores its control in the
' inherited field of the same name, so the base class works with the same instances that render,
' including the handlers for the Previous and Next clicks.
Imports System.Drawing.Color
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Serves as the HTTP handler for the page path, taking the page's behaviour from
''' myRecords_Students_Guardian and adding only the construction of its controls.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myrecords_students_guardian_aspx
    Inherits myRecords_Students_Guardian
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page, so only the first constructor call builds the
    ''' dependency list and later instances reuse it.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped dependency list built once in the constructor; FrameworkInitialize adds it
    ''' to each page instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every construction, before anything else, so each instance can resolve its own
        ' app-relative path.
        MyBase.AppRelativeVirtualPath = "~/myRecords/Students/Guardian.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' A VB array declares its upper bound, so (3) gives four slots, 0 to 3, one for each
            ' path below. Adding a fifth dependency means raising the bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/myRecords/Students/Guardian.aspx"
            dependencies(1) = "~/myRecords/iRecord.master"
            dependencies(2) = "~/myRecords/iRecord.master.cs"
            dependencies(3) = "~/myRecords/Students/Guardian.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' This line is outside the once-only block, so every new page instance sets the script
        ' timeout, in seconds, to this value.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Creates the hidden field for the student ID. Assigning it to hdnStudentID before returning
    ''' gives the inherited page code the same instance that goes into the tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnStudentID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnStudentID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnStudentID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Built the same way as the student ID field. Both hidden fields post their values back with
    ''' the form, so the IDs survive from one postback to the next.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnGuardID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnGuardID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnGuardID"
        Return ctrl
    End Function

    ''' <summary>
    ''' This is the first of four navigation links, all built the same way. A NavigateUrl of "#"
    ''' keeps a click on the current page unless other code replaces it, and the literal child
    ''' becomes the link text, here "Student Demography".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhplGuadian() As HyperLink
        Dim ctrl As New HyperLink()
        hplGuadian = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hplGuadian"
        ctrl.NavigateUrl = "#"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Student Demography"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhplEmergency() As HyperLink
        Dim ctrl As New HyperLink()
        hplEmergency = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hplEmergency"
        ctrl.NavigateUrl = "#"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Emergency Contact"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhplHealthStatus() As HyperLink
        Dim ctrl As New HyperLink()
        hplHealthStatus = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hplHealthStatus"
        ctrl.NavigateUrl = "#"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Health Status"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhplPhoto() As HyperLink
        Dim ctrl As New HyperLink()
        hplPhoto = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hplPhoto"
        ctrl.NavigateUrl = "#"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Photo"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the panel that holds the four links. The content template adds it before the form
    ''' table, so it renders above the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlpnlNav() As Panel
        Dim ctrl As New Panel()
        pnlNav = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "pnlNav"
        Dim parser As IParserAccessor = ctrl
        ' The panel's markup is split across several literals. This one opens the table, the
        ' header row and the first cell. The literal after each link closes that cell, adds a "|"
        ' separator cell and opens the next one, so the four links render as one header row.
        ' Moving a link means moving the literals around it too.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist""><thead>" & vbCrLf & "                <tr>" & vbCrLf & "                <td>"))
        Dim guardianLink As HyperLink = __BuildControlhplGuadian()
        parser.AddParsedSubObject(guardianLink)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>|</td>" & vbCrLf & "                <td>"))
        Dim emergencyLink As HyperLink = __BuildControlhplEmergency()
        parser.AddParsedSubObject(emergencyLink)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>|</td>" & vbCrLf & "                <td>"))
        Dim healthLink As HyperLink = __BuildControlhplHealthStatus()
        parser.AddParsedSubObject(healthLink)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>|</td>" & vbCrLf & "                <td>"))
        Dim photoLink As HyperLink = __BuildControlhplPhoto()
        parser.AddParsedSubObject(photoLink)
        ' Closes the last cell, the row, the thead and the table, then adds an empty paragraph as
        ' spacing before the form.
        parser.AddParsedSubObject(New LiteralControl("</td>               " & vbCrLf & "                </tr>                " & vbCrLf & "      </thead>" & vbCrLf & "   </table>" & vbCrLf & "   <p>&nbsp;</p>" & vbCrLf & "    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The title list takes both its posted value and its shown text from a "Title" column, so any
    ''' data source bound to it must expose that column. No items are added here, so the list stays
    ''' empty until it is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldrpTitle() As DropDownList
        Dim ctrl As New DropDownList()
        drpTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpTitle"
        ctrl.DataValueField = "Title"
        ctrl.DataTextField = "Title"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As TextBox
        Dim ctrl As New TextBox()
        txtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ' Fixed width of 415 pixels. The name cell spans three columns to make room for it.
        ctrl.Width = New Unit(415.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Stops the Next button while the name box is empty. The "gu" group matches btnSubmit's
    ''' ValidationGroup, so only that button runs this check. The "*" child is shown next to the box
    ''' when the check fails, while ErrorMessage "Required" is the text given to any validation
    ''' summary.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqGuName() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqGuName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqGuName"
        ctrl.ControlToValidate = "txtName"
        ctrl.SetFocusOnError = True
        ctrl.ErrorMessage = "Required"
        ctrl.ToolTip = "Guardian Name is Required"
        ctrl.ValidationGroup = "gu"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "Male"
        item.Value = "Male"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Text = "Female"
        item.Value = "Female"
        Return item
    End Function

    ''' <summary>
    ''' Adds Male, then Female, to the gender list. Each Value equals its Text, so reading the
    ''' selected value gives the same word as reading the text. No item is preselected, which is
    ''' what lets reqGender fail on a form the user hasn't touched.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim maleItem As ListItem = __BuildControl__control3()
        __ctrl.Add(maleItem)
        Dim femaleItem As ListItem = __BuildControl__control4()
        __ctrl.Add(femaleItem)
    End Sub

    ''' <summary>
    ''' Lays the two gender options out side by side. Its items are filled through
    ''' __BuildControl__control2 before the list is returned.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlradGender() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radGender = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radGender"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' A RequiredFieldValidator on a RadioButtonList checks the selected value, so it fails until
    ''' one of the two genders is picked.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqGender() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqGender = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqGender"
        ctrl.ControlToValidate = "radGender"
        ctrl.SetFocusOnError = True
        ctrl.ErrorMessage = "Required"
        ctrl.ToolTip = "Guardian Gender is Required"
        ctrl.ValidationGroup = "gu"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Text = "Mother"
        item.Value = "Mother"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Text = "Father"
        item.Value = "Father"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Text = "Other"
        item.Value = "Other"
        Return item
    End Function

    ''' <summary>
    ''' Adds the relationship options in the order Mother, Father, Other. Each Value equals its Text
    ''' and none is preselected, so reqType fails until the user makes a choice.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
        Dim motherItem As ListItem = __BuildControl__control6()
        __ctrl.Add(motherItem)
        Dim fatherItem As ListItem = __BuildControl__control7()
        __ctrl.Add(fatherItem)
        Dim otherItem As ListItem = __BuildControl__control8()
        __ctrl.Add(otherItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradType() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radType"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control5(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as reqGender, applied to radType and placed in the same "gu" group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqType() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqType"
        ctrl.ControlToValidate = "radType"
        ctrl.SetFocusOnError = True
        ctrl.ErrorMessage = "Required"
        ctrl.ToolTip = "Relation Type is Required"
        ctrl.ValidationGroup = "gu"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Married is preselected, so the marital status list always posts a value, even when the user
    ''' leaves it alone. These items set no Value, and a ListItem without one returns its Text, so
    ''' the posted value is "Married", "Single" or "Divorced".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "Married"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Text = "Single"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "Divorced"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim marriedItem As ListItem = __BuildControl__control10()
        __ctrl.Add(marriedItem)
        Dim singleItem As ListItem = __BuildControl__control11()
        __ctrl.Add(singleItem)
        Dim divorcedItem As ListItem = __BuildControl__control12()
        __ctrl.Add(divorcedItem)
    End Sub

    ''' <summary>
    ''' This is the only drop-down on the form that gets fixed items; the title, country, religion
    ''' and education lists are left for data binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldrpMaritalStatus() As DropDownList
        Dim ctrl As New DropDownList()
        drpMaritalStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpMaritalStatus"
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the title list, the country list shows the "Country" column but posts "CountryID".
    ''' SelectedValue therefore gives the ID, not the country name.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldrpCountry() As DropDownList
        Dim ctrl As New DropDownList()
        drpCountry = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpCountry"
        ctrl.DataTextField = "Country"
        ctrl.DataValueField = "CountryID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOccupation() As TextBox
        Dim ctrl As New TextBox()
        txtOccupation = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtOccupation"
        Return ctrl
    End Function

    ''' <summary>
    ''' Occupation is the fourth and last required field. The work phone, home phone, email and
    ''' postal address boxes have no validator, so they can be left empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqOcc() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqOcc = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqOcc"
        ctrl.ControlToValidate = "txtOccupation"
        ctrl.SetFocusOnError = True
        ctrl.ErrorMessage = "Required"
        ctrl.ToolTip = "Guardian Occupation is Required"
        ctrl.ValidationGroup = "gu"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWorkPhone() As TextBox
        Dim ctrl As New TextBox()
        txtWorkPhone = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtWorkPhone"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHomePhone() As TextBox
        Dim ctrl As New TextBox()
        txtHomePhone = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtHomePhone"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEmail() As TextBox
        Dim ctrl As New TextBox()
        txtEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEmail"
        Return ctrl
    End Function

    ''' <summary>
    ''' Multi-line mode renders a textarea, so the postal address can hold line breaks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPost() As TextBox
        Dim ctrl As New TextBox()
        txtPost = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPost"
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    ''' <summary>
    ''' Starts checked, so the guardian is marked as the emergency contact unless the user clears
    ''' the box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkUse() As CheckBox
        Dim ctrl As New CheckBox()
        chkUse = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkUse"
        ctrl.Text = "Use as Emergency Contact"
        ctrl.Checked = True
        Return ctrl
    End Function

    ''' <summary>
    ''' As with the title list, the shown text and the posted value both come from one column,
    ''' "Religion".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldrpReligion() As DropDownList
        Dim ctrl As New DropDownList()
        drpReligion = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpReligion"
        ctrl.DataValueField = "Religion"
        ctrl.DataTextField = "Religion"
        Return ctrl
    End Function

    ''' <summary>
    ''' The education list posts the "ID" column and shows the "Level" column.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldrpHighEdu() As DropDownList
        Dim ctrl As New DropDownList()
        drpHighEdu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpHighEdu"
        ctrl.DataValueField = "ID"
        ctrl.DataTextField = "Level"
        Return ctrl
    End Function

    ''' <summary>
    ''' btnPrev sets no ValidationGroup, so it validates only the empty group. Every validator on
    ''' this page is in "gu", so Previous posts back and runs btnPrev_Click even when the required
    ''' fields are empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrev() As Button
        Dim ctrl As New Button()
        btnPrev = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrev"
        ctrl.Text = "Previous"
        ctrl.CssClass = "button"
        AddHandler ctrl.Click, AddressOf Me.btnPrev_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Labelled "Next" even though it is named btnSubmit. Its "gu" group makes all four
    ''' required-field validators run, and btnSubmit_Click is attached each time the control tree is
    ''' built.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSubmit() As Button
        Dim ctrl As New Button()
        btnSubmit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSubmit"
        ctrl.Text = "Next"
        ctrl.CssClass = "button"
        ctrl.ValidationGroup = "gu"
        AddHandler ctrl.Click, AddressOf Me.btnSubmit_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the content for the "mainContent" placeholder: the two hidden fields first, then the
    ''' nav panel, then the form table. Each literal opens or closes rows and cells around the
    ''' controls, so a control must stay between its matching literals. The validators'
    ''' ControlToValidate names resolve because each validator and its target sit in this same
    ''' container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim studentIdField As HiddenField = __BuildControlhdnStudentID()
        parser.AddParsedSubObject(studentIdField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim guardIdField As HiddenField = __BuildControlhdnGuardID()
        parser.AddParsedSubObject(guardIdField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "      "))
        Dim navPanel As Panel = __BuildControlpnlNav()
        parser.AddParsedSubObject(navPanel)
        ' Adds the heading and opens the form table. The title cell spans four columns because
        ' that row holds only the one drop-down.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">Guardian Infomation</div>" & vbCrLf & "    <table >" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Title:</td>" & vbCrLf & "            <td colspan=""4"">" & vbCrLf & "                "))
        Dim titleList As DropDownList = __BuildControldrpTitle()
        parser.AddParsedSubObject(titleList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>" & vbCrLf & "                Guardian Name:</td>" & vbCrLf & "            <td colspan=""3"">" & vbCrLf & "                "))
        Dim nameBox As TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim nameValidator As RequiredFieldValidator = __BuildControlreqGuName()
        parser.AddParsedSubObject(nameValidator)
        ' Each validator is added right after the control it checks, so its "*" renders in the
        ' same cell as that control.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>" & vbCrLf & "                Gender:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim genderList As RadioButtonList = __BuildControlradGender()
        parser.AddParsedSubObject(genderList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim genderValidator As RequiredFieldValidator = __BuildControlreqGender()
        parser.AddParsedSubObject(genderValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>Relationship</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim typeList As RadioButtonList = __BuildControlradType()
        parser.AddParsedSubObject(typeList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim typeValidator As RequiredFieldValidator = __BuildControlreqType()
        parser.AddParsedSubObject(typeValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Marital Status:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim maritalList As DropDownList = __BuildControldrpMaritalStatus()
        parser.AddParsedSubObject(maritalList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                Country:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim countryList As DropDownList = __BuildControldrpCountry()
        parser.AddParsedSubObject(countryList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Occupation:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim occupationBox As TextBox = __BuildControltxtOccupation()
        parser.AddParsedSubObject(occupationBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim occupationValidator As RequiredFieldValidator = __BuildControlreqOcc()
        parser.AddParsedSubObject(occupationValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>Work Phone:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim workPhoneBox As TextBox = __BuildControltxtWorkPhone()
        parser.AddParsedSubObject(workPhoneBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Home Phone:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim homePhoneBox As TextBox = __BuildControltxtHomePhone()
        parser.AddParsedSubObject(homePhoneBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                Email Address:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim emailBox As TextBox = __BuildControltxtEmail()
        parser.AddParsedSubObject(emailBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>" & vbCrLf & "                Postal Address:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim postBox As TextBox = __BuildControltxtPost()
        parser.AddParsedSubObject(postBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
        Dim useCheck As CheckBox = __BuildControlchkUse()
        parser.AddParsedSubObject(useCheck)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "             <td>Religion:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim religionList As DropDownList = __BuildControldrpReligion()
        parser.AddParsedSubObject(religionList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "               Highest Education:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim educationList As DropDownList = __BuildControldrpHighEdu()
        parser.AddParsedSubObject(educationList)
        ' The button row's cell spans 12 columns, more than any other row, so it is as wide as the
        ' whole table and its align attribute centres both buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        " & vbCrLf & "        <tr>" & vbCrLf & "            <td align=""center"" colspan=""12"">" & vbCrLf & "                 "))
        Dim prevButton As Button = __BuildControlbtnPrev()
        parser.AddParsedSubObject(prevButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
        Dim submitButton As Button = __BuildControlbtnSubmit()
        parser.AddParsedSubObject(submitButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the master page and the title on the page being built. The "mainContent" key must match
    ''' a ContentPlaceHolder ID in iRecord.master, or the page has nowhere to put this form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myrecords_students_guardian_aspx)
        __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
        __ctrl.Title = "Records: Guardian Info"
        ' Runs the culture setup during tree building, before the content template is registered.
        Me.InitializeCulture()
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        ' Only line breaks sit outside the content region; a master page passes on nothing else
        ' outside its content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' The base setup runs first, then the string resource pointer is set, then the tree is built.
    ''' Adding the dependencies afterwards means a change to any of the four files marks the page as
    ''' out of date. Request.ValidateInput comes last, so form, query and cookie values that look
    ''' like markup raise an error when they are read.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed value for this page type. The page framework uses it when handling view
    ''' state, so it has to stay the same across requests.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1541579645
    End Function

    ''' <summary>
    ''' Passes the request on unchanged to the base page, which runs the full page life cycle,
    ''' including FrameworkInitialize above.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

' Builds the add-student page. It has a headContent template holding three hidden fields, and a
' mainContent template with a link strip, a hidden student-ID check panel and a long form. The
' form covers personal details, previous school and admission details and ends in a Next button.
' Each builder creates one control, stores it in the inherited field of the same name and sets its
' properties. Two content builders add controls and literal markup in render order, and
' __BuildControlTree registers both with the master page during FrameworkInitialize. Two
' validation groups divide the page: chStudent guards only the ID check, and addStudent guards the
' main form.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Handler type for ~/myRecords/Students/Add.aspx. It declares only IHttpHandler directly, so
    ''' any session-state marker has to come from the inherited class.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_students_add_aspx
        Inherits myRecords_Students_Add
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances. It is set after the first constructor wraps the dependency
        ''' list, so later constructions reuse __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize before the content builders
        ''' create the three literals that read from the string resource.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set per instance and ahead of the one-time block, because the path is not part of
            ' the shared state.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Students/Add.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Four entries at indexes 0 to 3: this page's markup, the master page, and the
                ' code file of each.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Students/Add.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Students/Add.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs for every instance, so each request uses the same script timeout, not just the
            ' first.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnGenerate() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            hdnGenerate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnGenerate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnUpdate() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            hdnUpdate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnUpdate"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim studentIdField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim generateField As HiddenField = __BuildControlhdnGenerate()
            parser.AddParsedSubObject(generateField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim updateField As HiddenField = __BuildControlhdnUpdate()
            parser.AddParsedSubObject(updateField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">Student Demography</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplGuadian() As HyperLink
            Dim ctrl As HyperLink = New HyperLink()
            hplGuadian = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplGuadian"
            ctrl.NavigateUrl = "#"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Student Demography"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplEmergency() As HyperLink
            Dim ctrl As HyperLink = New HyperLink()
            hplEmergency = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplEmergency"
            ctrl.NavigateUrl = "#"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Guadian Info"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplHealthStatus() As HyperLink
            Dim ctrl As HyperLink = New HyperLink()
            hplHealthStatus = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplHealthStatus"
            ctrl.NavigateUrl = "#"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Health Status"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhplPhoto() As HyperLink
            Dim ctrl As HyperLink = New HyperLink()
            hplPhoto = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hplPhoto"
            ctrl.NavigateUrl = "#"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Photo"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlNav() As Panel
            Dim ctrl As Panel = New Panel()
            pnlNav = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlNav"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table class=""newadmin""><thead>" & vbCrLf & "                    <tr>" & vbCrLf & "                    <td>"))
            Dim guardianLink As HyperLink = __BuildControlhplGuadian()
            parser.AddParsedSubObject(guardianLink)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>|</td>" & vbCrLf & "                    <td>"))
            Dim emergencyLink As HyperLink = __BuildControlhplEmergency()
            parser.AddParsedSubObject(emergencyLink)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>|</td>" & vbCrLf & "                    <td>"))
            Dim healthLink As HyperLink = __BuildControlhplHealthStatus()
            parser.AddParsedSubObject(healthLink)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>|</td>" & vbCrLf & "                    <td>"))
            Dim photoLink As HyperLink = __BuildControlhplPhoto()
            parser.AddParsedSubObject(photoLink)
            parser.AddParsedSubObject(New LiteralControl("</td>               " & vbCrLf & "                    </tr>                " & vbCrLf & "          </thead>" & vbCrLf & "       </table>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtStudentID = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStudentID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqStdID() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            reqStdID = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqStdID"
            ctrl.ControlToValidate = "txtStudentID"
            ctrl.ErrorMessage = "Student ID is required."
            ctrl.ToolTip = "Student ID is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "chStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCheckID() As Button
            Dim ctrl As Button = New Button()
            btnCheckID = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCheckID"
            ctrl.Text = "Check"
            ctrl.ValidationGroup = "chStudent"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnCheckID_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblCheckID() As Label
            Dim ctrl As Label = New Label()
            lblCheckID = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCheckID"
            ctrl.EnableViewState = False
            ctrl.Font.Italic = True
            ctrl.Font.Bold = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlID() As Panel
            Dim ctrl As Panel = New Panel()
            pnlID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlID"
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' This static markup labels the ID row. The controls that follow are added into the
            ' panel, not into the outer form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table class=""adminlist"">" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>Student ID:</td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            Dim studentIdBox As TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim studentIdValidator As RequiredFieldValidator = __BuildControlreqStdID()
            parser.AddParsedSubObject(studentIdValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim checkButton As Button = __BuildControlbtnCheckID()
            parser.AddParsedSubObject(checkButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim checkLabel As Label = __BuildControllblCheckID()
            parser.AddParsedSubObject(checkLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSurname() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtSurname = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSurname"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlStdSurReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            StdSurReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "StdSurReq"
            ctrl.ControlToValidate = "txtSurname"
            ctrl.ErrorMessage = "Student Surname is required."
            ctrl.ToolTip = "Student Surname is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFirstName() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtFirstName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFirstName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlStdFirReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            StdFirReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "StdFirReq"
            ctrl.ControlToValidate = "txtFirstName"
            ctrl.ErrorMessage = "First Name is required."
            ctrl.ToolTip = "First Name is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtOtherNames() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtOtherNames = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOtherNames"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = " Female"
            item.Value = "Female"
            item.Selected = True
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = " Male"
            item.Value = "Male"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control3()
            items.Add(firstItem)
            Dim secondItem As ListItem = __BuildControl__control4()
            items.Add(secondItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradGender() As RadioButtonList
            Dim ctrl As RadioButtonList = New RadioButtonList()
            radGender = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radGender"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgenReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            genReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "genReq"
            ctrl.ControlToValidate = "radGender"
            ctrl.ErrorMessage = "Please Select Student Gender."
            ctrl.ToolTip = "Please Select Student Gender."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldbDOB() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As BasicFrame.WebControls.BasicDatePicker = New BasicFrame.WebControls.BasicDatePicker()
            dbDOB = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dbDOB"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDOBReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            DOBReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DOBReq"
            ctrl.ControlToValidate = "dbDOB"
            ctrl.ErrorMessage = "Date of Birth is required."
            ctrl.ToolTip = "Date of Birth is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldbDOA() As BasicFrame.WebControls.BasicDatePicker
            Dim ctrl As BasicFrame.WebControls.BasicDatePicker = New BasicFrame.WebControls.BasicDatePicker()
            dbDOA = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dbDOA"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqDOA() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            ' Required check on dbDOA in addStudent, with the same focus and tooltip behaviour as
            ' the birth date check.
            reqDOA = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDOA"
            ctrl.ControlToValidate = "dbDOA"
            ctrl.ErrorMessage = "Admission Date is required."
            ctrl.ToolTip = "Admission Date is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPostAdd() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtPostAdd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPostAdd"
            ctrl.Width = New Unit(189.0R, UnitType.Pixel)
            ctrl.TextMode = TextBoxMode.MultiLine
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAddressReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            AddressReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "AddressReq"
            ctrl.ControlToValidate = "txtPostAdd"
            ctrl.ErrorMessage = "Address is required."
            ctrl.ToolTip = "Address is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPhone() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtPhone = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPhone"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPOB() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtPOB = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPOB"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlPOBReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            POBReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "POBReq"
            ctrl.ControlToValidate = "txtPOB"
            ctrl.ErrorMessage = "Place of Birth is required."
            ctrl.ToolTip = "Place of Birth is required."
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCountry() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            drpCountry = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCountry"
            ctrl.DataTextField = "Country"
            ctrl.DataValueField = "CountryID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblCity() As Label
            Dim ctrl As Label = New Label()
            lblCity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCity"
            ctrl.Text = "City"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCity() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            drpCity = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCity"
            ctrl.DataTextField = "City"
            ctrl.DataValueField = "CityID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpLanguage() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            drpLanguage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpLanguage"
            ctrl.DataValueField = "LanguageID"
            ctrl.DataTextField = "Language"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPassportNo() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtPassportNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPassportNo"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNationalID() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtNationalID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNationalID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtEmail"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlImageUpload() As FileUpload
            Dim ctrl As FileUpload = New FileUpload()
            ImageUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ImageUpload"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNotes() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtNotes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNotes"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Height = New Unit(38.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As Label
            Dim ctrl As Label = New Label()
            lblPSchInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPSchInfo"
            ctrl.Text = "Previous School Info"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPreSch() As Label
            Dim ctrl As Label = New Label()
            lblPreSch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPreSch"
            ctrl.Text = "Previous School"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPrevSch() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtPrevSch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPrevSch"
            ctrl.Width = New Unit(220.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPClass() As Label
            Dim ctrl As Label = New Label()
            lblPClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPClass"
            ctrl.Text = "Previous Class"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPreClass() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtPreClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPreClass"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-NA-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal items As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control6()
            items.Add(firstItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopProgram() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopProgram = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopProgram"
            ctrl.DataTextField = "ProgramName"
            ctrl.DataValueField = "ProgramID"
            ctrl.AppendDataBoundItems = True
            __BuildControl__control5(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Select-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal items As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control8()
            items.Add(firstItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpStudyOption() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            drpStudyOption = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpStudyOption"
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            __BuildControl__control7(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblDorm() As Label
            Dim ctrl As Label = New Label()
            lblDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDorm"
            ctrl.Text = "House Affiliation:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-Choose-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal items As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control10()
            items.Add(firstItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpDorm() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            drpDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpDorm"
            ctrl.DataTextField = "Dormitory"
            ctrl.DataValueField = "DormID"
            ctrl.AppendDataBoundItems = True
            __BuildControl__control9(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqDorm() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            reqDorm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqDorm"
            ctrl.ControlToValidate = "drpDorm"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblBoardStat() As Label
            Dim ctrl As Label = New Label()
            lblBoardStat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblBoardStat"
            ctrl.Text = "Day/Boarding:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = " Boarder"
            item.Value = "true"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = " Day"
            item.Value = "false"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal items As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control12()
            items.Add(firstItem)
            Dim secondItem As ListItem = __BuildControl__control13()
            items.Add(secondItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradDayBoarding() As RadioButtonList
            Dim ctrl As RadioButtonList = New RadioButtonList()
            radDayBoarding = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radDayBoarding"
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControl__control11(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqBoard() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            reqBoard = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqBoard"
            ctrl.ControlToValidate = "radDayBoarding"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-NA-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal items As ListItemCollection)
            Dim firstItem As ListItem = __BuildControl__control15()
            items.Add(firstItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopScholarship() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopScholarship = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopScholarship"
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "Name"
            ctrl.DataValueField = "ScholarshipID"
            ctrl.Width = New Unit(220.0R, UnitType.Pixel)
            __BuildControl__control14(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTest() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtTest = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTest"
            ctrl.Width = New Unit(50.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpReligion() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            drpReligion = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpReligion"
            ctrl.DataValueField = "ID"
            ctrl.DataTextField = "Religion"
            ctrl.AutoPostBack = True
            AddHandler ctrl.SelectedIndexChanged, AddressOf drpReligion_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRelReq() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RelReq = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RelReq"
            ctrl.ControlToValidate = "drpReligion"
            ctrl.ErrorMessage = "Religion is required."
            ctrl.ToolTip = "Religion is required."
            ctrl.InitialValue = ""
            ctrl.SetFocusOnError = True
            ctrl.ValidationGroup = "addStudent"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopDeno() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopDeno = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopDeno"
            ctrl.DataValueField = "ID"
            ctrl.DataTextField = "Denomination"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim ctrl As Button = New Button()
            btnContinue = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnContinue"
            ctrl.Text = "Next"
            ctrl.ValidationGroup = "addStudent"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnContinue_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim navPanel As Panel = __BuildControlpnlNav()
            parser.AddParsedSubObject(navPanel)
            ' The markup between the link strip and the ID panel comes from the page's string
            ' resource, not an inline literal.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(190471, 318, True))
            Dim idPanel As Panel = __BuildControlpnlID()
            parser.AddParsedSubObject(idPanel)
            ' This literal closes the cell that holds pnlID and opens the row for the surname.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Surname:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim surnameBox As TextBox = __BuildControltxtSurname()
            parser.AddParsedSubObject(surnameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim surnameValidator As RequiredFieldValidator = __BuildControlStdSurReq()
            parser.AddParsedSubObject(surnameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>First Name:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim firstNameBox As TextBox = __BuildControltxtFirstName()
            parser.AddParsedSubObject(firstNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim firstNameValidator As RequiredFieldValidator = __BuildControlStdFirReq()
            parser.AddParsedSubObject(firstNameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Other Names:</td>" & vbCrLf & "                <td>"))
            Dim otherNamesBox As TextBox = __BuildControltxtOtherNames()
            parser.AddParsedSubObject(otherNamesBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>Gender:</td>" & vbCrLf & "                <td valign=""middle"">" & vbCrLf & "                    "))
            Dim genderList As RadioButtonList = __BuildControlradGender()
            parser.AddParsedSubObject(genderList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim genderValidator As RequiredFieldValidator = __BuildControlgenReq()
            parser.AddParsedSubObject(genderValidator)
            ' The label asks for dd-mm-yyyy, written as static text next to the birth date picker.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Date of Birth: <em>(dd-mm-yyyy)</em></td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim birthDatePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbDOB()
            parser.AddParsedSubObject(birthDatePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim birthDateValidator As RequiredFieldValidator = __BuildControlDOBReq()
            parser.AddParsedSubObject(birthDateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>Admission Date: </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim admissionDatePicker As BasicFrame.WebControls.BasicDatePicker = __BuildControldbDOA()
            parser.AddParsedSubObject(admissionDatePicker)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim admissionDateValidator As RequiredFieldValidator = __BuildControlreqDOA()
            parser.AddParsedSubObject(admissionDateValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>P.O. Box:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim addressBox As TextBox = __BuildControltxtPostAdd()
            parser.AddParsedSubObject(addressBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim addressValidator As RequiredFieldValidator = __BuildControlAddressReq()
            parser.AddParsedSubObject(addressValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>Home Phone:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim phoneBox As TextBox = __BuildControltxtPhone()
            parser.AddParsedSubObject(phoneBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Place of Birth:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim birthPlaceBox As TextBox = __BuildControltxtPOB()
            parser.AddParsedSubObject(birthPlaceBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim birthPlaceValidator As RequiredFieldValidator = __BuildControlPOBReq()
            parser.AddParsedSubObject(birthPlaceValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td> Nationality:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim countryList As DropDownList = __BuildControldrpCountry()
            parser.AddParsedSubObject(countryList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "               </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim cityLabel As Label = __BuildControllblCity()
            parser.AddParsedSubObject(cityLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim cityList As DropDownList = __BuildControldrpCity()
            parser.AddParsedSubObject(cityList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>Mother Tongue:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim languageList As DropDownList = __BuildControldrpLanguage()
            parser.AddParsedSubObject(languageList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Passport No:</td>" & vbCrLf & "                <td>"))
            Dim passportBox As TextBox = __BuildControltxtPassportNo()
            parser.AddParsedSubObject(passportBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>National ID:</td>" & vbCrLf & "                <td>"))
            Dim nationalIdBox As TextBox = __BuildControltxtNationalID()
            parser.AddParsedSubObject(nationalIdBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Email Address:</td>" & vbCrLf & "                <td>"))
            Dim emailBox As TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>Passport Picture:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim photoUpload As FileUpload = __BuildControlImageUpload()
            parser.AddParsedSubObject(photoUpload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Notes:</td>" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    "))
            Dim notesBox As TextBox = __BuildControltxtNotes()
            parser.AddParsedSubObject(notesBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""4"">&nbsp;&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""4"">" & vbCrLf & "                    "))
            Dim prevSchoolInfoLabel As Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(prevSchoolInfoLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim prevSchoolLabel As Label = __BuildControllblPreSch()
            parser.AddParsedSubObject(prevSchoolLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    "))
            Dim prevSchoolBox As TextBox = __BuildControltxtPrevSch()
            parser.AddParsedSubObject(prevSchoolBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim prevClassLabel As Label = __BuildControllblPClass()
            parser.AddParsedSubObject(prevClassLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    "))
            Dim prevClassBox As TextBox = __BuildControltxtPreClass()
            parser.AddParsedSubObject(prevClassBox)
            ' The static "Admission Info" header begins the admission section ahead of the program
            ' list.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""4"">" & vbCrLf & "                    Admission Info</th>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Program</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim programList As DropDownList = __BuildControldopProgram()
            parser.AddParsedSubObject(programList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>Admitted To:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim studyOptionList As DropDownList = __BuildControldrpStudyOption()
            parser.AddParsedSubObject(studyOptionList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim dormLabel As Label = __BuildControllblDorm()
            parser.AddParsedSubObject(dormLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim dormList As DropDownList = __BuildControldrpDorm()
            parser.AddParsedSubObject(dormList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim dormValidator As RequiredFieldValidator = __BuildControlreqDorm()
            parser.AddParsedSubObject(dormValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>"))
            Dim boardStatLabel As Label = __BuildControllblBoardStat()
            parser.AddParsedSubObject(boardStatLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td valign=""middle"">" & vbCrLf & "                   "))
            Dim dayBoardingList As RadioButtonList = __BuildControlradDayBoarding()
            parser.AddParsedSubObject(dayBoardingList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim boardValidator As RequiredFieldValidator = __BuildControlreqBoard()
            parser.AddParsedSubObject(boardValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Scholarship:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim scholarshipList As DropDownList = __BuildControldopScholarship()
            parser.AddParsedSubObject(scholarshipList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>Placement Test:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim testBox As TextBox = __BuildControltxtTest()
            parser.AddParsedSubObject(testBox)
            ' The markup between the placement test box and the religion list is read from the
            ' string resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(190789, 401, True))
            Dim religionList As DropDownList = __BuildControldrpReligion()
            parser.AddParsedSubObject(religionList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim religionValidator As RequiredFieldValidator = __BuildControlRelReq()
            parser.AddParsedSubObject(religionValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    Denomination</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim denominationList As DropDownList = __BuildControldopDeno()
            parser.AddParsedSubObject(denominationList)
            ' The markup between the denomination list and the Next button also comes from the
            ' string resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(191190, 364, True))
            Dim continueButton As Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Closes the last cell, the row, the table and the enclosing div of the form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "         </table>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myrecords_students_add_aspx)
            page.MaintainScrollPositionOnPostBack = True
            page.MasterPageFile = "~/myRecords/iRecord.master"
            page.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -826897697
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

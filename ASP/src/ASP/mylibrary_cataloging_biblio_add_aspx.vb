Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Handler class for ~/myLibrary/Cataloging/Biblio_Add.aspx. It adds only control construction on
''' top of myLibrary_Cataloging_Biblio_Add, whose members receive the controls built here and whose
''' btnSubmit_Click handles the Submit button.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class mylibrary_cataloging_biblio_add_aspx
    Inherits myLibrary_Cataloging_Biblio_Add
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Set once the first constructor has filled the two shared fields below, so later instances in
    ''' the same application domain skip the resource read and the dependency wrapping.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' String resource read in the constructor and attached to every instance in
    ''' FrameworkInitialize through SetStringResourcePointer with offset 0.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths. FrameworkInitialize adds it to every instance, so
    ''' the response depends on the page file, the master and both code files.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Assigned on every construction, outside the shared block, because each page object
        ' carries its own virtual path for resolving app-relative URLs such as the master page
        ' file.
        MyBase.AppRelativeVirtualPath = "~/myLibrary/Cataloging/Biblio_Add.aspx"
        ' Only the first construction reads the resource and builds the dependency list; later
        ' ones reuse the shared values.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' An upper bound of 3 gives four slots, indices 0 through 3, one per path below.
            ' Adding a dependency means raising the bound as well as adding the assignment.
            Dim dependencies(3) As String
            dependencies(0) = "~/myLibrary/Cataloging/Biblio_Add.aspx"
            dependencies(1) = "~/myLibrary/Lib.master"
            dependencies(2) = "~/myLibrary/Lib.master.cs"
            dependencies(3) = "~/myLibrary/Cataloging/Biblio_Add.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Set last, so if either call above throws, the flag stays false and the next
            ' construction tries again.
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, so 30,000,000 allows about 347 days (30,000,000 /
        ' 86,400) before the request is cut off. It is set on every construction, not only the
        ' first.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Fills the headContent placeholder with a single line break, so the master's head region
    ''' receives no page-specific markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Creates a hidden field whose value travels with each postback and publishes it through
    ''' hdnBibID. No initial value is set, so any value must come from page code or the posted form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnBibID() As HiddenField
        Dim ctl As New HiddenField()
        ' Each builder follows the same order: create the control, store it in the page member,
        ' set TemplateControl so it resolves against this page, then set its ID and properties.
        hdnBibID = ctl
        ctl.TemplateControl = Me
        ctl.ID = "hdnBibID"
        Return ctl
    End Function

    ''' <summary>
    ''' Like hdnBibID, but Value starts empty. On postback, loading post data replaces it with
    ''' whatever the browser sent back.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnEdit() As HiddenField
        Dim ctl As New HiddenField()
        hdnEdit = ctl
        ctl.TemplateControl = Me
        ctl.ID = "hdnEdit"
        ctl.Value = ""
        Return ctl
    End Function

    ''' <summary>
    ''' Material type list. DataTextField and DataValueField name the Description and MediaID
    ''' columns that any source bound to it must supply. Nothing here binds data, so the list stays
    ''' empty until page code binds it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopMaterialType() As DropDownList
        Dim ctl As New DropDownList()
        dopMaterialType = ctl
        ctl.TemplateControl = Me
        ' The stylesheet skin is applied before the explicit properties below, so those settings
        ' override any skin values. The hidden-field builders skip this step.
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "dopMaterialType"
        ctl.DataTextField = "Description"
        ctl.DataValueField = "MediaID"
        Return ctl
    End Function

    ''' <summary>
    ''' Collection list, bound the same way as dopMaterialType but keyed by CollectID. It is empty
    ''' until page code supplies a source with Description and CollectID columns.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopCollection() As DropDownList
        Dim ctl As New DropDownList()
        dopCollection = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "dopCollection"
        ctl.DataTextField = "Description"
        ctl.DataValueField = "CollectID"
        Return ctl
    End Function

    ''' <summary>
    ''' First call number line, the only one of the three boxes that a validator checks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallNum1() As TextBox
        Dim ctl As New TextBox()
        txtCallNum1 = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtCallNum1"
        Return ctl
    End Function

    ''' <summary>
    ''' Required validator for the first call number box. ControlToValidate finds its target by the
    ''' ID string "txtCallNum1", so the two IDs must be renamed together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqCallNum() As RequiredFieldValidator
        Dim ctl As New RequiredFieldValidator()
        reqCallNum = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "reqCallNum"
        ctl.ControlToValidate = "txtCallNum1"
        ctl.ErrorMessage = "Call Number is Required"
        ctl.ToolTip = "Call Number is Required"
        ' When this check fails, focus moves to the call number box, so the user lands on the
        ' first empty required field.
        ctl.SetFocusOnError = True
        ' Sharing the AddBiblio group with btnSubmit means this validator runs when that button
        ' triggers validation, or when code validates that group by name.
        ctl.ValidationGroup = "AddBiblio"
        Dim parser As IParserAccessor = ctl
        ' A literal child becomes the validator's displayed text, so an asterisk appears beside
        ' the field while ErrorMessage holds the full wording.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctl
    End Function

    ''' <summary>
    ''' The second and third call number lines are optional, because no validator targets them. Page
    ''' code reads all three boxes by their members.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallNum2() As TextBox
        Dim ctl As New TextBox()
        txtCallNum2 = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtCallNum2"
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCallNum3() As TextBox
        Dim ctl As New TextBox()
        txtCallNum3 = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtCallNum3"
        Return ctl
    End Function

    ''' <summary>
    ''' Starts checked on first display. On a postback the posted checkbox state replaces this
    ''' default, so an unchecked box stays unchecked.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkOpac() As CheckBox
        Dim ctl As New CheckBox()
        chkOpac = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "chkOpac"
        ctl.Checked = True
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTitle() As TextBox
        Dim ctl As New TextBox()
        txtTitle = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtTitle"
        ' The wide fields (title, remainder of title, responsibility statement, personal name and
        ' topical term) are 352 pixels. The MARC detail fields further down are 211 pixels.
        ctl.Width = New Unit(352.0R, UnitType.Pixel)
        Return ctl
    End Function

    ''' <summary>
    ''' Required validator for the title box. It uses the same group, focus and asterisk behaviour
    ''' as reqCallNum, so an empty title also blocks a valid submission.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqTitle() As RequiredFieldValidator
        Dim ctl As New RequiredFieldValidator()
        reqTitle = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "reqTitle"
        ctl.ControlToValidate = "txtTitle"
        ctl.ErrorMessage = "Title is Required"
        ctl.ToolTip = "Title is Required"
        ctl.SetFocusOnError = True
        ctl.ValidationGroup = "AddBiblio"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTitleRem() As TextBox
        Dim ctl As New TextBox()
        txtTitleRem = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtTitleRem"
        ctl.Width = New Unit(352.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtResStatement() As TextBox
        Dim ctl As New TextBox()
        txtResStatement = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtResStatement"
        ctl.Width = New Unit(352.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPersName() As TextBox
        Dim ctl As New TextBox()
        txtPersName = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtPersName"
        ctl.Width = New Unit(352.0R, UnitType.Pixel)
        Return ctl
    End Function

    ''' <summary>
    ''' Guards txtPersName with the generic "Field is Required" text, unlike the call number and
    ''' title validators, which name their field in the message.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqPers() As RequiredFieldValidator
        Dim ctl As New RequiredFieldValidator()
        reqPers = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "reqPers"
        ctl.ControlToValidate = "txtPersName"
        ctl.ErrorMessage = "Field is Required"
        ctl.ToolTip = "Field is Required"
        ctl.SetFocusOnError = True
        ctl.ValidationGroup = "AddBiblio"
        Dim parser As IParserAccessor = ctl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTopicalTerm() As TextBox
        Dim ctl As New TextBox()
        txtTopicalTerm = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtTopicalTerm"
        ctl.Width = New Unit(352.0R, UnitType.Pixel)
        Return ctl
    End Function

    ''' <summary>
    ''' From here on, every MARC detail box is a 211-pixel input with no validator, so each one may
    ''' be submitted empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfEdStatement250a() As TextBox
        Dim ctl As New TextBox()
        txtfEdStatement250a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfEdStatement250a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfControlNum010a() As TextBox
        Dim ctl As New TextBox()
        txtfControlNum010a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfControlNum010a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfISBN020a() As TextBox
        Dim ctl As New TextBox()
        txtfISBN020a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfISBN020a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfLibCongressClass050a() As TextBox
        Dim ctl As New TextBox()
        txtfLibCongressClass050a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfLibCongressClass050a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfLibCongressItem050b() As TextBox
        Dim ctl As New TextBox()
        txtfLibCongressItem050b = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfLibCongressItem050b"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfDeweyClass082a() As TextBox
        Dim ctl As New TextBox()
        txtfDeweyClass082a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfDeweyClass082a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfDeweyEdition0822() As TextBox
        Dim ctl As New TextBox()
        txtfDeweyEdition0822 = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfDeweyEdition0822"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfPubPlace260a() As TextBox
        Dim ctl As New TextBox()
        txtfPubPlace260a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfPubPlace260a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfPubName260b() As TextBox
        Dim ctl As New TextBox()
        txtfPubName260b = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfPubName260b"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfPubDate260c() As TextBox
        Dim ctl As New TextBox()
        txtfPubDate260c = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfPubDate260c"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    ''' <summary>
    ''' The only multi-line input. It renders as a text area 211 by 52 pixels, so its Text can
    ''' contain line breaks that page code receives exactly as typed.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfSummary520a() As TextBox
        Dim ctl As New TextBox()
        txtfSummary520a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfSummary520a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        ctl.TextMode = TextBoxMode.MultiLine
        ctl.Height = New Unit(52.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfPhysDesc300a() As TextBox
        Dim ctl As New TextBox()
        txtfPhysDesc300a = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfPhysDesc300a"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfAvailState020c() As TextBox
        Dim ctl As New TextBox()
        txtfAvailState020c = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfAvailState020c"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    ''' <summary>
    ''' Plain text box with no format validator, so any text the user types reaches page code
    ''' unchanged.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfPurPrice541h() As TextBox
        Dim ctl As New TextBox()
        txtfPurPrice541h = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "txtfPurPrice541h"
        ctl.Width = New Unit(211.0R, UnitType.Pixel)
        Return ctl
    End Function

    ''' <summary>
    ''' Submit button styled with the button CSS class. Its ValidationGroup ties it to the three
    ''' required validators and to no others.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSubmit() As Button
        Dim ctl As New Button()
        btnSubmit = ctl
        ctl.TemplateControl = Me
        ctl.ApplyStyleSheetSkin(Me)
        ctl.ID = "btnSubmit"
        ctl.Text = "Submit"
        ctl.CssClass = "button"
        ctl.ValidationGroup = "AddBiblio"
        ' On postback the button validates the AddBiblio group and then raises Click whether or
        ' not that check passed, so btnSubmit_Click sees the outcome through Page.IsValid. With
        ' client script enabled, the browser holds the post back while a required box is empty.
        AddHandler ctl.Click, AddressOf btnSubmit_Click
        Return ctl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' Both hidden fields are added ahead of the table, so they render inside the content area
        ' but outside any row.
        Dim bibIdField As HiddenField = __BuildControlhdnBibID()
        parser.AddParsedSubObject(bibIdField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim editField As HiddenField = __BuildControlhdnEdit()
        parser.AddParsedSubObject(editField)
        ' Each literal ends the previous cell and opens the next row's label and value cells,
        ' splitting the markup exactly where a control must appear. A leading asterisk in a label
        ' marks a field the page treats as required.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <th colspan=""2"" align=""left"">" & vbCrLf &
            "                Add New Bibliography" & vbCrLf &
            "            </th>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>* Type of Material:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim materialTypeList As DropDownList = __BuildControldopMaterialType()
        parser.AddParsedSubObject(materialTypeList)
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>* Collection:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim collectionList As DropDownList = __BuildControldopCollection()
        parser.AddParsedSubObject(collectionList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td valign=""top"">* Call Number:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                <table>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td>" & vbCrLf &
            "                            "))
        ' Call number box and its validator share one inner-table cell, so the asterisk sits right
        ' after the first box. The next two boxes get a row each.
        Dim callNum1Box As TextBox = __BuildControltxtCallNum1()
        parser.AddParsedSubObject(callNum1Box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim callNumValidator As RequiredFieldValidator = __BuildControlreqCallNum()
        parser.AddParsedSubObject(callNumValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "                        </td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td>"))
        Dim callNum2Box As TextBox = __BuildControltxtCallNum2()
        parser.AddParsedSubObject(callNum2Box)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                    <tr>" & vbCrLf &
            "                        <td>"))
        Dim callNum3Box As TextBox = __BuildControltxtCallNum3()
        parser.AddParsedSubObject(callNum3Box)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf &
            "                    </tr>" & vbCrLf &
            "                </table>" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Show in OPAC:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim opacCheck As CheckBox = __BuildControlchkOpac()
        parser.AddParsedSubObject(opacCheck)
        ' A second header row divides the general fields above from the MARC-labelled fields
        ' below.
        parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <th colspan=""2"" align=""left"">" & vbCrLf &
            "                MARC Fields" & vbCrLf &
            "            </th>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>* Title:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        ' Title box and reqTitle are added back to back in the same cell, mirroring the call
        ' number layout.
        Dim titleBox As TextBox = __BuildControltxtTitle()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim titleValidator As RequiredFieldValidator = __BuildControlreqTitle()
        parser.AddParsedSubObject(titleValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Remainder of title:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim titleRemBox As TextBox = __BuildControltxtTitleRem()
        parser.AddParsedSubObject(titleRemBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Statement of Responsibility, etc:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim resStatementBox As TextBox = __BuildControltxtResStatement()
        parser.AddParsedSubObject(resStatementBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>* Personal Name:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        ' Personal name box followed by its validator. It is the last required field in the form.
        Dim persNameBox As TextBox = __BuildControltxtPersName()
        parser.AddParsedSubObject(persNameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim persValidator As RequiredFieldValidator = __BuildControlreqPers()
        parser.AddParsedSubObject(persValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Topical term or geographic Name as entry element:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim topicalTermBox As TextBox = __BuildControltxtTopicalTerm()
        parser.AddParsedSubObject(topicalTermBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Edition Statement:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim edStatementBox As TextBox = __BuildControltxtfEdStatement250a()
        parser.AddParsedSubObject(edStatementBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>LC Control Number:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim controlNumBox As TextBox = __BuildControltxtfControlNum010a()
        parser.AddParsedSubObject(controlNumBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>International Standard Book Number (ISBN):</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim isbnBox As TextBox = __BuildControltxtfISBN020a()
        parser.AddParsedSubObject(isbnBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Library of Congress Call Number (Classification):</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim libCongressClassBox As TextBox = __BuildControltxtfLibCongressClass050a()
        parser.AddParsedSubObject(libCongressClassBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Library of Congress Call Number (Item):</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim libCongressItemBox As TextBox = __BuildControltxtfLibCongressItem050b()
        parser.AddParsedSubObject(libCongressItemBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Dewey decimal Classification Number (Classification Number):</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim deweyClassBox As TextBox = __BuildControltxtfDeweyClass082a()
        parser.AddParsedSubObject(deweyClassBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Dewey decimal Classification Number (Edition Number):</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim deweyEditionBox As TextBox = __BuildControltxtfDeweyEdition0822()
        parser.AddParsedSubObject(deweyEditionBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Place of Publication, Distribution:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim pubPlaceBox As TextBox = __BuildControltxtfPubPlace260a()
        parser.AddParsedSubObject(pubPlaceBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Name of Publisher, Distributor:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim pubNameBox As TextBox = __BuildControltxtfPubName260b()
        parser.AddParsedSubObject(pubNameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Date of Publication, Distribution:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim pubDateBox As TextBox = __BuildControltxtfPubDate260c()
        parser.AddParsedSubObject(pubDateBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Summary etc. note:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        ' Summary text area placed in the same two-column row pattern as the single-line boxes.
        Dim summaryBox As TextBox = __BuildControltxtfSummary520a()
        parser.AddParsedSubObject(summaryBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Physical Description:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim physDescBox As TextBox = __BuildControltxtfPhysDesc300a()
        parser.AddParsedSubObject(physDescBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Terms of availability:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim availStateBox As TextBox = __BuildControltxtfAvailState020c()
        parser.AddParsedSubObject(availStateBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td>Purchase Price:</td>" & vbCrLf &
            "            <td>" & vbCrLf &
            "                "))
        Dim purPriceBox As TextBox = __BuildControltxtfPurPrice541h()
        parser.AddParsedSubObject(purPriceBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "        <tr>" & vbCrLf &
            "            <td colspan=""2"" align=""center"">" & vbCrLf &
            "                "))
        ' Submit goes in a centered row spanning both columns, with the Cancel markup following it
        ' in the same cell.
        Dim submitButton As Button = __BuildControlbtnSubmit()
        parser.AddParsedSubObject(submitButton)
        ' Cancel is plain HTML, not a server control. It navigates to Default.aspx in the browser
        ' without posting back, so no validation, server event or page code runs.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf &
            "                <input type=""button"" onclick=""self.location='Default.aspx'"" value=""Cancel"" class=""button"" />" & vbCrLf &
            "            </td>" & vbCrLf &
            "        </tr>" & vbCrLf &
            "    </table>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets up the page shell: master page, title, culture hook and the two content templates, then
    ''' appends whitespace literals to the page itself.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_biblio_add_aspx)
        ' The master must be chosen before the content templates are used. The keys "headContent"
        ' and "mainContent" below must match ContentPlaceHolder IDs in Lib.master.
        __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
        ' The browser title reads "Untitled Page" unless other code assigns Title later in the
        ' request.
        __ctrl.Title = "Untitled Page"
        ' InitializeCulture runs before the templates are registered, giving page code a point to
        ' set culture ahead of control construction.
        Me.InitializeCulture()
        ' Templates are only registered here, not run. Each builder runs later, when the master
        ' instantiates the matching content, and that is when the page members get filled.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Whitespace literals matching the text around the content blocks in the page markup; they
        ' carry no controls.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Attaches the shared string resource read in the constructor to this instance.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Adds the cached dependency list to this response, so a change to any of the four files
        ' can invalidate cached output for the page.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so later reads of form, query string or cookie values throw
        ' HttpRequestValidationException when a value looks like markup. For example, a title
        ' typed with angle brackets makes the postback fail before btnSubmit_Click can use it.
        MyBase.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 619865467
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

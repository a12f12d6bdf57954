' Builds the page for assigning subjects to teachers automatically. Inside the master page's
' mainContent area it lays out a table with two school-year drop-down lists, a required-field
' check on each, an Assign button and a Cancel button. FrameworkInitialize drives the set-up: it
' points the page at the shared string resource, builds the control tree, attaches the file
' dependencies and turns on request validation. Each control is created by its own builder
' function, which also stores the control in an inherited field so page code can use it. The first
' construction fills three shared fields that every later instance reuses.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_autoassignsubj_aspx
    Inherits Global.myAdministrator_Setups_AutoAssignSubj
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Set by the first constructor call, so the string resource and dependency list are loaded
    ''' once and then shared by all later instances.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped list of the page's source files, which FrameworkInitialize attaches to
    ''' every instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/AutoAssignSubj.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' The array has four entries, indexes 0 to 3: this page, its master page and the code
            ' file of each. A change to any of them marks the page as out of date.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/AutoAssignSubj.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/AutoAssignSubj.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' ScriptTimeout is in seconds and is set on every construction, not only the first.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As New HiddenField()
        ' Stored in the inherited field so page code can read and set the hidden value after the
        ' tree is built.
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Automatically Assign Subjects to teachers"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllbClassCat() As Label
        Dim ctrl As New Label()
        lbClassCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbClassCat"
        ctrl.Text = "Current:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopFromSchoolYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopFromSchoolYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopFromSchoolYear"
        ' With AppendDataBoundItems off, each data binding replaces the list's items rather than
        ' adding to them. Bound rows must supply AcademicYear for the text and YearID for the
        ' value.
        ctrl.AppendDataBoundItems = False
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ' Finds the list by its ID, so renaming dopFromSchoolYear needs the same change here. The
        ' group name Validator ties this check to the Assign button.
        ctrl.ControlToValidate = "dopFromSchoolYear"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        ' The literal child becomes the validator's displayed text, an asterisk beside the list.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As New Label()
        Label1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.Text = "Apply To:"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopToSchoolYear() As DropDownList
        Dim ctrl As New DropDownList()
        dopToSchoolYear = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopToSchoolYear"
        ctrl.AppendDataBoundItems = False
        ctrl.DataTextField = "AcademicYear"
        ctrl.DataValueField = "YearID"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ' Applies the same required check to the target-year list, in the same Validator group.
        ctrl.ControlToValidate = "dopToSchoolYear"
        ctrl.ErrorMessage = "RequiredFieldValidator"
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Assign"
        ctrl.CssClass = "button"
        ' Because the button shares the Validator group, a click runs both required-field checks.
        ' btnSave_Click in the inherited class handles the postback.
        ctrl.ValidationGroup = "Validator"
        ctrl.Width = New Unit(58.0R, UnitType.Pixel)
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        Dim hiddenId As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>            " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim currentLabel As Label = __BuildControllbClassCat()
        parser.AddParsedSubObject(currentLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim fromYearList As DropDownList = __BuildControldopFromSchoolYear()
        parser.AddParsedSubObject(fromYearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim fromYearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(fromYearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim applyToLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(applyToLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim toYearList As DropDownList = __BuildControldopToSchoolYear()
        parser.AddParsedSubObject(toYearList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim toYearValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(toYearValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim assignButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(assignButton)
        ' Cancel is a plain HTML button that goes to default.aspx without posting back. It
        ' therefore runs no validation and no server handler.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_autoassignsubj_aspx)
        ' Set during FrameworkInitialize, which runs early enough for the page framework to apply
        ' the master page.
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' The content comes from __BuildControlContent1 when the master page instantiates the
        ' template. The name mainContent must match a placeholder ID in iAdmin.master.
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer must be set before the tree is built, because resource-based literals read
        ' from it.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on validation of form, query string and cookie values at the moment page code
        ' first reads them.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' This value is fixed for the page type, and the page framework uses it when checking view
        ' state, so it needs to stay stable for this type.
        Return 424980679
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Hands the request to the inherited page pipeline unchanged.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

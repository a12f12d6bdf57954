' Builds, at runtime, the control tree of the student status setup page: a form for a status type,
' its default and registration flags and a description, followed by a grid of existing statuses
' with an edit link and a delete button on each row. FrameworkInitialize drives the build: it
' calls __BuildControlTree, which registers two content templates. The builder methods behind
' those templates create each control, store it in the matching field inherited from
' myAdministrator_Setups_StudentStatusSetup, and attach it to its parent in markup order. The
' handlers wired here (btnSave_Click, grd_Delete, grd_OnRow) live in that base class and reach the
' controls through those fields. Shared fields hold per-type setup that the first instance
' computes once.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_studentstatussetup_aspx
    Inherits myAdministrator_Setups_StudentStatusSetup
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Set by the first constructor run so the dependency list is built only once per application
    ''' domain, then shared by every later instance of the page.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of files whose change invalidates this page; the list is built once but
    ''' registered again on each instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the virtual path on every instance, but fills the shared resource and dependency fields
    ''' only while __initialized is still False.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/StudentStatusSetup.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' An upper bound of 3 gives four slots, one for each path below: the page, its master
            ' page, and the code file of each.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Setups/StudentStatusSetup.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/StudentStatusSetup.aspx.cs"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Applied per instance, outside the one-time block, because the timeout belongs to the
        ' current request rather than to the type.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        ' Storing the new control in the inherited field lets the base class code reach it; each
        ' builder below follows the same pattern before setting the ID.
        ScriptManager1 = ctrl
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim scriptManagerCtrl As ScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManagerCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hiddenCtrl As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Student Status Setup"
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
        ctrl.Text = "Status Type:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtStatusType() As TextBox
        Dim ctrl As New TextBox()
        txtStatusType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStatusType"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ' The validator finds the text box by this ID, so txtStatusType must keep that ID and stay
        ' in the same naming container.
        ctrl.ControlToValidate = "txtStatusType"
        ctrl.ErrorMessage = "Required"
        ' Sharing the Validator group with btnSave means only Save triggers this check; the Cancel
        ' input is plain HTML and causes no validation.
        ctrl.ValidationGroup = "Validator"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        ' The literal child becomes the validator's displayed text, so the field shows an asterisk
        ' while ErrorMessage stays available to a validation summary.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblReport() As Label
        Dim ctrl As New Label()
        lblReport = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblReport"
        ctrl.Text = "Is Default?:"
        Return ctrl
    End Function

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
        ' Preselecting No means a form the user leaves untouched submits "false" for the default
        ' flag.
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control3()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control4()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradDefault() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radDefault = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radDefault"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' Items are added in call order, so index 0 is Yes and index 1 is No.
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
        ctrl.Text = "Allow Registration?:"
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
        ' As with radDefault, No is preselected, so registration is off unless the user picks Yes.
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control6()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control7()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradRegRestrict() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radRegRestrict = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radRegRestrict"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control5(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblScoreType() As Label
        Dim ctrl As New Label()
        lblScoreType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblScoreType"
        ctrl.Text = "Description"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDescr() As TextBox
        Dim ctrl As New TextBox()
        txtDescr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDescr"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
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
        ctrl.ValidationGroup = "Validator"
        ' A click posts back, runs validation for the Validator group, and then calls
        ' btnSave_Click in the base class.
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As BoundField
        ' Each BoundField names a column the grid's data source must supply; a missing column
        ' raises an error when the grid binds.
        Dim field As New BoundField()
        field.DataField = "StatusName"
        field.HeaderText = "Status Type"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As BoundField
        Dim field As New BoundField()
        field.DataField = "IsDefault"
        field.HeaderText = "Is Default?"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "AllowReg"
        field.HeaderText = "Allow Registration?"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        field.DataField = "Descr"
        field.HeaderText = "Description"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As DataBoundLiteralControl
        ' Three static pieces and two data-bound slots render interleaved: static 0, bound 0,
        ' static 1, bound 1, static 2, which yields one anchor wrapping the edit icon.
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                <a href=""StudentStatusSetup.aspx?sID=")
        ctrl.SetStaticString(1, "&ID=")
        ctrl.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control15
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs during each grid row's data binding. Eval reads the current row's data item, so
    ''' SchoolID "S1" and StatusID "7" give the link StudentStatusSetup.aspx?sID=S1&amp;ID=7, which
    ''' reopens this page with that status.
    ''' </summary>
    Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(Me.Eval("SchoolID"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(Me.Eval("StatusID"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim literalCtrl As DataBoundLiteralControl = __BuildControl__control15()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(literalCtrl)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Dim field As New TemplateField()
        ' The template builder calls __BuildControl__control14 once per row, so each row gets its
        ' own link control.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' The ID repeats on every row but stays unique in the page, because each grid row is its
        ' own naming container.
        ctrl.ID = "lbtnDelete"
        ' Returning the confirm result cancels the postback when the user declines, so no delete
        ' request reaches the server.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' The Delete command name makes the GridView raise RowDeleting, which is handled by
        ' grd_Delete.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control18()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As DataControlFieldCollection)
        Dim statusField As BoundField = __BuildControl__control9()
        __ctrl.Add(statusField)
        Dim defaultField As BoundField = __BuildControl__control10()
        __ctrl.Add(defaultField)
        Dim allowRegField As BoundField = __BuildControl__control11()
        __ctrl.Add(allowRegField)
        Dim descrField As BoundField = __BuildControl__control12()
        __ctrl.Add(descrField)
        Dim editField As TemplateField = __BuildControl__control13()
        __ctrl.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control16()
        __ctrl.Add(deleteField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ' With auto-generation off, only the columns added below are shown, and extra columns in
        ' the data source are ignored.
        ctrl.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "StatusID"
        ' Each row keeps its StatusID in DataKeys, so a delete handler can look up the record's
        ' key from the row index alone.
        ctrl.DataKeyNames = keyNames
        __BuildControl__control8(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        ' RowCreated fires for every row type, header and footer included, and again when rows are
        ' rebuilt from view state on postback.
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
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
        Dim statusTypeBox As TextBox = __BuildControltxtStatusType()
        parser.AddParsedSubObject(statusTypeBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim statusValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(statusValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr> " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
        Dim reportLabel As Label = __BuildControllblReport()
        parser.AddParsedSubObject(reportLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim defaultList As RadioButtonList = __BuildControlradDefault()
        parser.AddParsedSubObject(defaultList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "               </tr>   " & vbCrLf & "               <tr>" & vbCrLf & "                    <td>"))
        Dim registrationLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(registrationLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim regRestrictList As RadioButtonList = __BuildControlradRegRestrict()
        parser.AddParsedSubObject(regRestrictList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "               </tr>         " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim descrLabel As Label = __BuildControllblScoreType()
        parser.AddParsedSubObject(descrLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim descrBox As TextBox = __BuildControltxtDescr()
        parser.AddParsedSubObject(descrBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(118852, 267, True))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' The Cancel button runs only in the browser, leaving through a script redirect without
        ' posting back or validating.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim grid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_studentstatussetup_aspx)
        ' The master page has to be set during this early build, before the page's controls are
        ' merged into the master's layout.
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' These names must match content placeholders in the master page, which instantiates the
        ' templates into those placeholders.
        Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Order matters: the resource pointer is set before the tree is built, dependencies are
        ' recorded after it, and input validation is enabled last so that later reads of request
        ' values are checked.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation, so a later read of Form, QueryString or Cookies throws if
        ' it holds markup-like input.
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 762278051
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

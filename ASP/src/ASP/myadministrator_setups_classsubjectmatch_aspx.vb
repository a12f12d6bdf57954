' Builds the ClassSubjectMatch.aspx page object by creating every server control in code, setting
' its properties and wiring its events to handlers in the inherited page class.
' FrameworkInitialize starts the work: __BuildControlTree picks the master page and registers
' __BuildControlContent1 as the template for the mainContent region, and that template calls each
' __BuildControl method in the order the controls appear on screen. Each builder also stores its
' control in the matching base-class field, which is how the handlers later reach the class and
' subject lists, the grid and the hidden panel. Shared fields hold the file dependency list so it
' is built only on the first construction.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_classsubjectmatch_aspx
        Inherits Global.myAdministrator_Setups_ClassSubjectMatch
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Set by the first constructor call; while it is false, the next construction rebuilds the
        ''' shared dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer in FrameworkInitialize; first-time setup sets it to
        ''' Nothing.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four paths listed in the constructor, added to each instance's
        ''' dependencies in FrameworkInitialize so the runtime tracks changes to the page, its
        ''' master and their code files.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The virtual path is set on every instance, before the shared setup below, so the
            ' page knows its own location even when the dependencies are already cached.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/ClassSubjectMatch.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) declares indexes 0 through 3, so the array holds exactly the
                ' four paths below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/ClassSubjectMatch.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/ClassSubjectMatch.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs for every instance, not just the first, raising this page's request time limit
            ' (in seconds) to a very large value.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnExamTypeID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Storing the control in the base-class field is what lets the code-behind read and
            ' write this hidden value after the tree is built.
            hdnExamTypeID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnExamTypeID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before ID and Text are set, so the explicit values
            ' below win over anything the skin sets.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Setup Classes and their subjects"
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
        Private Function __BuildControllbClass() As Label
            Dim ctrl As New Label()
            lbClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbClass"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' The placeholder entry has an empty value, and a RequiredFieldValidator compares
            ' against an empty InitialValue by default, so leaving the list on "-" fails
            ' validation.
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' AppendDataBoundItems keeps the "-" item when the list is data bound; without it,
            ' binding classes would clear the placeholder. AutoPostBack posts the form as soon as
            ' a class is picked, raising dopClass_SelectedIndexChanged in the base class.
            ctrl.AppendDataBoundItems = True
            ctrl.AutoPostBack = True
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ' The placeholder is added at build time, so it stays first and the bound
            ' ClassName/ClassID rows follow it.
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ' Refers to the list by its ID string, so this must stay in step with the ID set in
            ' __BuildControldopClass.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' Same group as the subject validator and btnSave, so Save checks both lists; the
            ' class list's own postback does not trigger it because a DropDownList does not cause
            ' validation by default.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" literal becomes the validator's Text, which is what shows beside the list
            ' when it fails; ErrorMessage is what a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Subject:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopSubject() As DropDownList
            Dim ctrl As New DropDownList()
            dopSubject = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSubject"
            ' Unlike dopClass this list has no AutoPostBack, so picking a subject does nothing
            ' until Save is clicked.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "SubjectName"
            ctrl.DataValueField = "SubjectID"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "dopSubject"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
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
            ' The shared group means Save posts back only when both required lists have a
            ' non-empty selection; btnSave_Click lives in the base class.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.HeaderText = "Subject"
            field.DataField = "SubjectName"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot render as static 0, the bound
            ' ClassSubjID, then static 1. For a row with ClassSubjID 12 the link becomes
            ' ClassSubjectMatch.aspx?ClassSubjID=12, which reloads this same page with that id in
            ' the query string.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "    <a href=""ClassSubjectMatch.aspx?ClassSubjID=")
            ctrl.SetStaticString(1, """>" & vbCrLf & "    <img src=""../../images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "    </a>" & vbCrLf & "    ")
            ' The bound slot is filled by __DataBind__control10 each time the containing row is
            ' data bound.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control10
            Return ctrl
        End Function

        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' BindingContainer is the grid row that ran the template; casting it to
            ' IDataItemContainer gives that row's data item, so this handler works only inside a
            ' data-bound container.
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Eval reads ClassSubjID by name from whatever object is bound, so the grid's data
            ' source must expose that field; a null or DBNull value becomes an empty string.
            target.SetDataBoundString(0, System.Convert.ToString(DataBinder.Eval(container.DataItem, "ClassSubjID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control10()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim field As New TemplateField()
            ' The template runs once per data row, and __BuildControl__control9 adds the edit link
            ' literal to that row's cell.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every row gets a button with this same ID; each grid row is a naming container, so
            ' the rendered IDs stay unique.
            ctrl.ID = "lbtnDelete"
            ' If the user cancels the confirm box, the script returns false and no postback
            ' happens.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The Delete command name makes the GridView raise RowDeleting with the row's index,
            ' which is wired to grd_Delete in the base class.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            ' This image path is absolute and only resolves when the site is served under
            ' /velveRia. The edit icon uses a path relative to the page instead.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control13()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As TemplateField
            Dim field As New TemplateField()
            ' Same pattern as the edit column, but this template holds a server control, so its
            ' click posts back while the edit column is a plain link.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal columns As DataControlFieldCollection)
            ' Columns are added in display order: subject name, edit link, delete button.
            Dim subjectField As BoundField = __BuildControl__control7()
            columns.Add(subjectField)
            Dim editField As TemplateField = __BuildControl__control8()
            columns.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control11()
            columns.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdExamTypes() As GridView
            Dim grid As New GridView()
            grdExamTypes = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdExamTypes"
            ' Only the three columns added below are shown, so extra fields in the data source are
            ' not displayed.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ClassSubjID"
            ' DataKeyNames makes the grid keep each row's ClassSubjID in view state, so a delete
            ' handler can read it from DataKeys by row index after postback.
            grid.DataKeyNames = keyNames
            __BuildControl__control6(grid.Columns)
            AddHandler grid.RowDeleting, AddressOf Me.grd_Delete
            ' grd_OnRow runs for every row the grid creates, including header and footer rows, not
            ' only data rows.
            AddHandler grid.RowCreated, AddressOf Me.grd_OnRow
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            ' This single static item is preselected, but the list does not set
            ' AppendDataBoundItems, so binding classes to chkClasses replaces it.
            item.Selected = True
            item.Text = "gggff"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control15()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkClasses() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkClasses = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkClasses"
            ctrl.DataValueField = "ClassID"
            ctrl.DataTextField = "ClassName"
            __BuildControl__control14(ctrl.Items)
            ' There is no AutoPostBack, so chkClasses_SelectedIndexChanged fires on the next
            ' postback, such as a click on btnClassApply, if the checked set changed.
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.chkClasses_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClassApply() As Button
            Dim ctrl As New Button()
            btnClassApply = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnClassApply"
            ctrl.Text = "Apply to Selected Classes"
            ctrl.CssClass = "button"
            ' No ValidationGroup is set, so this button validates only the default group; the
            ' required-list validators are all in the Validator group and do not block it.
            AddHandler ctrl.Click, AddressOf Me.btnClassApply_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlcheckClasses() As Panel
            Dim ctrl As New Panel()
            pnlcheckClasses = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlcheckClasses"
            ' Hidden at build time, so the panel with its check list and apply button does not
            ' render until Visible is set to true.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' The literal opens a table cell, placed after the grid's cell inside the row that
            ' __BuildControlContent1 writes.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <td valign=""top"" style=""border-style: solid; border-width: thin; border-color: inherit;"">" & vbCrLf & "        "))
            Dim classList As CheckBoxList = __BuildControlchkClasses()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim applyButton As Button = __BuildControlbtnClassApply()
            parser.AddParsedSubObject(applyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </td>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' Children are added in render order, so the sequence of calls here fixes the layout:
            ' hidden field, header rows, class row, subject row, Save/Cancel footer, then the grid
            ' beside the hidden panel.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hiddenField As HiddenField = __BuildControlhdnExamTypeID()
            parser.AddParsedSubObject(hiddenField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & " <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "<tbody>" & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControllbClass()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = __BuildControldopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & vbCrLf & "</tbody>" & vbCrLf & "<tfoot>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel button is plain HTML that navigates to Default.aspx in the browser, so it
            ' never posts back or validates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tfoot>" & vbCrLf & "</table>" & vbCrLf & " <p>&nbsp;</p>" & vbCrLf & " <table>" & vbCrLf & " <tr><td style=""width: 182px"">" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrdExamTypes()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </td>" & vbCrLf & " "))
            Dim checkPanel As Panel = __BuildControlpnlcheckClasses()
            parser.AddParsedSubObject(checkPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal pageControl As myadministrator_setups_classsubjectmatch_aspx)
            ' MasterPageFile must be set before the page's PreInit stage ends; setting it while
            ' the tree is built meets that.
            pageControl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            pageControl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The template name must match a ContentPlaceHolder ID in the master, and the content
            ' controls are created only when the master instantiates that template.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = pageControl
            ' With a master page, only whitespace literals and content regions may sit at the
            ' page's top level.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so Form, QueryString and Cookies are checked when first
            ' read, which happens after this point in the handlers.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant rather than computing a hash.
            Return -1523032402
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Passes straight to the base page, which runs the whole lifecycle,
            ' FrameworkInitialize included.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

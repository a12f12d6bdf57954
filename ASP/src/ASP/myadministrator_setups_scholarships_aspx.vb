' Builds the server control tree for the scholarship setup admin page on top of the inherited page
' class, which holds the control fields and the event handlers wired here. The constructor records
' the page's path and, once per application domain, loads the shared string resource and the file
' dependency list. FrameworkInitialize then points the page at that resource, builds the tree and
' registers the dependencies, in that order. The tree fills two master-page content areas: a head
' area with a script manager and hidden field, and a main area with an entry form whose Save
' button checks two required fields, followed by a grid of scholarships with per-row edit links
' and delete buttons.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Implements IHttpHandler so the runtime can hand a request straight to this page type;
    ''' ProcessRequest passes the request to the inherited page pipeline.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class myadministrator_setups_scholarships_aspx
        Inherits Global.myAdministrator_Setups_Scholarships
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the first constructed page does the one-time resource
        ''' and dependency setup and later instances skip it.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Loaded once by the constructor and attached to each instance in FrameworkInitialize; the
        ''' resource-based literal in the main content reads its markup from here.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the four dependency paths, computed once and re-registered on every
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Scholarships.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An upper bound of 3 gives four slots, 0 through 3, one per path below; adding a
                ' dependency means raising the bound as well.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/Scholarships.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/Scholarships.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so this value allows 30,000,000 seconds per
            ' request.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ScriptManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenID As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenID)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllbTable() As Label
            Dim ctrl As Label = New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before ID and Text are set, so the explicit values
            ' assigned afterwards take precedence over any skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Scholarship Setup"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblinform() As Label
            Dim ctrl As Label = New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblName() As Label
            Dim ctrl As Label = New Label()
            lblName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblName"
            ctrl.Text = "Scholarship Name"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtName() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' Refers to the text box by its ID string, so renaming txtName means changing this
            ' value too, or the validator fails to find its target.
            ctrl.ControlToValidate = "txtName"
            ctrl.ErrorMessage = "Required"
            ' Shares the "Validator" group with btnSave, so only that button triggers this check;
            ' a button outside the group would post back without it.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The asterisk becomes the validator's inline text shown beside the field, while
            ' ErrorMessage holds the separate "Required" message.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblSponsor() As Label
            Dim ctrl As Label = New Label()
            lblSponsor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblSponsor"
            ctrl.Text = "Sponsored By"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtSponsor() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtSponsor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSponsor"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtSponsor"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblSponsorAddress() As Label
            Dim ctrl As Label = New Label()
            lblSponsorAddress = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblSponsorAddress"
            ctrl.Text = "Sponsor Address"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtSponsorAddress() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtSponsorAddress = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSponsorAddress"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControllblDescr() As Label
            Dim ctrl As Label = New Label()
            lblDescr = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblDescr"
            ctrl.Text = "Description"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtDescr() As TextBox
            Dim ctrl As TextBox = New TextBox()
            txtDescr = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDescr"
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As Button = New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            ' The handler is attached while the tree is built, so it is in place before postback
            ' events are raised.
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "Name"
            field.HeaderText = "Scholarship Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "Sponsor"
            field.HeaderText = "Sponsored By"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "SponsorAddress"
            field.HeaderText = "Sponsor Address"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "Descr"
            field.HeaderText = "Description"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' The constructor arguments allocate three static and two data-bound slots; output
            ' order is static 0, bound 0, static 1, bound 1, static 2.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            literal.TemplateControl = Me
            ' Worked example: with SchoolID 5 and ScholarshipID 12 the link renders as
            ' Scholarships.aspx?sID=5&ID=12, pointing back to this same page with the row's keys.
            literal.SetStaticString(0, vbCrLf & "                <a href=""Scholarships.aspx?sID=")
            literal.SetStaticString(1, "&ID=")
            literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control9
            Return literal
        End Function

        ''' <summary>
        ''' Runs on the DataBinding event of each row's literal and fills the two bound slots from
        ''' the row's current data item.
        ''' </summary>
        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' Eval reads the field from the data item of the row being bound; the values are
            ' formatted with the current culture before being placed into the link.
            target.SetDataBoundString(0, System.Convert.ToString(Eval("SchoolID"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Eval("ScholarshipID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' The bindable template builder gets no extraction method, so this column only
            ' displays values and returns none on postback.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' If the user cancels the browser confirmation, the script returns false and the
            ' postback never happens.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' The command name "Delete" makes the grid raise RowDeleting, which reaches grd_Delete
            ' in the inherited class.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control12()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim nameField As BoundField = __BuildControl__control3()
            __ctrl.Add(nameField)
            Dim sponsorField As BoundField = __BuildControl__control4()
            __ctrl.Add(sponsorField)
            Dim sponsorAddressField As BoundField = __BuildControl__control5()
            __ctrl.Add(sponsorAddressField)
            Dim descrField As BoundField = __BuildControl__control6()
            __ctrl.Add(descrField)
            Dim editField As TemplateField = __BuildControl__control7()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control10()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As GridView = New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' Turned off so that only the six declared columns render; otherwise every field of
            ' the data source would be added as an extra column.
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            ' One slot, index 0, holds the single key field name.
            Dim keyNames(0) As String
            keyNames(0) = "ScholarshipID"
            ' The grid keeps each row's ScholarshipID as its data key, so delete handling can
            ' identify a row without exposing the value in a visible column.
            grid.DataKeyNames = keyNames
            __BuildControl__control2(ctrl.Columns)
            ' Both handlers live in the inherited class; RowCreated fires for every row the grid
            ' creates, header and footer included.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim nameLabel As Label = __BuildControllblName()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameTextBox As TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameTextBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
            Dim nameValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim sponsorLabel As Label = __BuildControllblSponsor()
            parser.AddParsedSubObject(sponsorLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sponsorTextBox As TextBox = __BuildControltxtSponsor()
            parser.AddParsedSubObject(sponsorTextBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                    "))
            Dim sponsorValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(sponsorValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>         " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim sponsorAddressLabel As Label = __BuildControllblSponsorAddress()
            parser.AddParsedSubObject(sponsorAddressLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sponsorAddressTextBox As TextBox = __BuildControltxtSponsorAddress()
            parser.AddParsedSubObject(sponsorAddressTextBox)
            parser.AddParsedSubObject(New LiteralControl("                  " & vbCrLf & "               </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim descrLabel As Label = __BuildControllblDescr()
            parser.AddParsedSubObject(descrLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descrTextBox As TextBox = __BuildControltxtDescr()
            parser.AddParsedSubObject(descrTextBox)
            ' Emits a block of markup taken from the string resource instead of an inline string,
            ' which only works because SetStringResourcePointer ran earlier in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(117186, 273, True))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is a plain HTML button that navigates in the browser, so it causes no
            ' postback and runs no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_scholarships_aspx)
            ' Set during FrameworkInitialize, before PreInit, so code in the inherited class can
            ' still switch the master page in PreInit.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match content placeholder IDs in
            ' iAdmin.master for the templates to render.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace is added directly to the page, since everything visible comes
            ' through the master page's content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so reading form, query string or cookie values later
            ' checks them for potentially dangerous content and raises an exception if any is
            ' found.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 953705286
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for the fund setup page on top of myFund_Setups_fund, which holds the
' control fields and the event handlers. FrameworkInitialize calls __BuildControlTree, which
' attaches the master page and registers two content templates. The mainContent template lays out
' a form with a school-year list, a term list, their required validators, an Add New button and a
' grid of existing setups. Each __BuildControl method creates one control, stores it in the
' matching inherited field, sets its properties and wires its events to base-class handlers, so
' base-class code can read and change the controls once the tree exists. Shared fields hold the
' file dependency list, which is built on the first construction and reused by later instances.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Instance control fields such as hdnID, dopSchYear and grd are inherited and only assigned
    ''' here; this class adds construction logic and three shared caches.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfund_setups_fund_aspx
        Inherits myFund_Setups_fund

        ''' <summary>
        ''' Set after the first constructor run so the dependency list is built once and reused by
        ''' every later page instance.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize; the constructor assigns
        ''' Nothing and no shown code sets anything else.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths, added to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the shared check, so each page object carries its own
            ' virtual path.
            MyBase.AppRelativeVirtualPath = "~/myFund/Setups/fund.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Dim dependencies(3) gives four slots, indexes 0 to 3: the page markup, the
                ' master page, the master's code file and this page's code file.
                Dim dependencies(3) As String
                dependencies(0) = "~/myFund/Setups/fund.aspx"
                dependencies(1) = "~/myFund/iFund.master"
                dependencies(2) = "~/myFund/iFund.master.vb"
                dependencies(3) = "~/myFund/Setups/fund.aspx.vb"
                ' Converts the path array into the object form that AddWrappedFileDependencies
                ' later takes, so a change to any listed file invalidates the compiled page.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so this raises the execution time limit for requests to
            ' this page to 30000000 seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As Label = New Label()
            ' Assigning the inherited field lets base-class code change this header text after the
            ' tree is built.
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before the properties that follow, so those assignments override
            ' any matching values from the theme skin; every label, list, validator and button
            ' builder below keeps this order.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "View Fund Setups"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As Label = New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTitle() As Label
            Dim ctrl As Label = New Label()
            lbTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTitle"
            ctrl.Text = "School Year:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' Placeholder with an empty value; because a RequiredFieldValidator's initial value
            ' defaults to empty, leaving '-' selected fails reqAcYear.
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopSchYear() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopSchYear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSchYear"
            ' AppendDataBoundItems keeps the '-' item when DataBind runs, so bound rows follow it
            ' instead of replacing it; binding again without clearing Items appends the rows a
            ' second time.
            ctrl.AppendDataBoundItems = True
            ' Posts the form on every selection change so dopSchYear_SelectedIndexChanged runs on
            ' the server at once.
            ctrl.AutoPostBack = True
            ' Bound rows must expose AcademicYear for the display text and YearID for the value,
            ' or DataBind throws.
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopSchYear_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqAcYear() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            reqAcYear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqAcYear"
            ctrl.ControlToValidate = "dopSchYear"
            ctrl.ErrorMessage = "Required"
            ' The check runs only for postbacks or Validate calls that use the group 'Validator'.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The '*' child literal is what the validator shows inline, while ErrorMessage
            ' 'Required' is what a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblProg() As Label
            Dim ctrl As Label = New Label()
            lblProg = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblProg"
            ctrl.Text = "Term Name:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopTerm() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            dopTerm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopTerm"
            ctrl.AppendDataBoundItems = True
            ctrl.AutoPostBack = True
            ctrl.DataTextField = "TermName"
            ctrl.DataValueField = "TermID"
            ctrl.Width = New Unit(100.0R, UnitType.Pixel)
            __BuildControl__control4(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopTerm_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlreqTerm() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            reqTerm = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "reqTerm"
            ctrl.ControlToValidate = "dopTerm"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As Button = New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Add New"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "AcademicYear"
            field.HeaderText = "Academic Year"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "TermName"
            field.HeaderText = "Term"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                        <center><b>")
            literal.SetStaticString(1, "</b></center>" & vbCrLf & "                    ")
            ' DataBinding fires for each row's template instance as the grid binds, filling in
            ' that row's total.
            AddHandler literal.DataBinding, AddressOf __DataBind__control11
            Return literal
        End Function

        ''' <summary>
        ''' Eval resolves TotalBill against the data item currently being bound, and the result is
        ''' converted with the current culture, so 1234.5 renders as 1234,5 under a culture that
        ''' uses a comma as decimal separator.
        ''' </summary>
        Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(target.BindingContainer), IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("TotalBill"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control11()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "Total"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LinkButton
            Dim ctrl As LinkButton = New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' The confirm dialog returns false when the user cancels, which stops the postback, so
            ' no delete command is raised.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' CommandName 'Delete' makes the GridView raise RowDeleting for the row that holds
            ' this button.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim deleteButton As LinkButton = __BuildControl__control14()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As DataControlFieldCollection)
            Dim yearField As BoundField = __BuildControl__control7()
            __ctrl.Add(yearField)
            Dim termField As BoundField = __BuildControl__control8()
            __ctrl.Add(termField)
            Dim totalField As TemplateField = __BuildControl__control9()
            __ctrl.Add(totalField)
            Dim deleteField As TemplateField = __BuildControl__control12()
            __ctrl.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As GridView = New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With auto generation off, only the four columns added below are shown, whatever
            ' other fields the data source has.
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            ' TermID is kept per row in view state, so after a postback the delete handler can
            ' find the term through DataKeys or e.Keys.
            Dim keyNames(0) As String
            keyNames(0) = "TermID"
            grid.DataKeyNames = keyNames
            __BuildControl__control6(ctrl.Columns)
            ' The grid has no data source control attached, so RowDeleting needs this handler:
            ' without one the GridView throws when the Delete command fires.
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hiddenControl As HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "                <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tbody>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim titleLabel As Label = __BuildControllbTitle()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim yearList As DropDownList = __BuildControldopSchYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim yearValidator As RequiredFieldValidator = __BuildControlreqAcYear()
            parser.AddParsedSubObject(yearValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim progLabel As Label = __BuildControllblProg()
            parser.AddParsedSubObject(progLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                         "))
            Dim termList As DropDownList = __BuildControldopTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim termValidator As RequiredFieldValidator = __BuildControlreqTerm()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tbody>" & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Cancel input is plain HTML: it sends the browser to default.aspx without a
            ' postback or any validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfund_setups_fund_aspx)
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myFund/iFund.master"
            __ctrl.Title = "Untitled Page"
            ' InitializeCulture runs before any control is created, so culture-sensitive work such
            ' as the TotalBill conversion uses the page's culture.
            Me.InitializeCulture()
            ' Template names must match the ContentPlaceHolder IDs in iFund.master; each template
            ' is instantiated into its placeholder when the master is applied.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters: the control tree is built first, then the dependencies are
            ' registered, and last ValidateInput turns on request validation for form, query
            ' string and cookie values read after this point.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -769532366
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds and serves an admin form for waiving fees items by scholarship: two required drop-down
' lists, a percentage box checked by two validators, a Save button, and a grid of existing
' waivings with edit and delete links per row. FrameworkInitialize calls __BuildControlTree, which
' registers __BuildControlContent1 as the "mainContent" template. That template calls each
' __BuildControl builder in markup order, with literal HTML between them. Each builder stores its
' control in an inherited field and wires events to inherited handlers. The constructor fills the
' shared dependency list once, and FrameworkInitialize reads it on every request.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState gives each request of this page read-write session state.
    ''' Implementing IHttpHandler lets the runtime call ProcessRequest directly.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_schshipwaivings_aspx
        Inherits Global.myAdministrator_Setups_SchShipWaivings
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance in the AppDomain. Once the constructor's setup block has run,
        ''' it stays True for the AppDomain's lifetime.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Set to Nothing in the constructor and passed to SetStringResourcePointer in
        ''' FrameworkInitialize. Every literal string on this page is held inline in the builders
        ''' below.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped form of the four virtual paths. It is added to each request's
        ''' dependencies, so a change to any of those files invalidates the compiled page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This matches dependencies(0), so the page reports the same path it depends on.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/SchShipWaivings.aspx"
            ' This shared state is filled once by the first instance in the AppDomain. Later
            ' instances reuse the same string resource and dependency list.
            If Not __initialized Then
                __stringResource = Nothing
                ' In VB the bound 3 is the upper index, so this declares four slots, 0 through 3,
                ' and all four are filled below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/SchShipWaivings.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/SchShipWaivings.aspx.cs"
                ' The wrapping is done once here and reused by every later request through
                ' AddWrappedFileDependencies.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds (30000000 is about 347 days) and is reapplied by every
            ' instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Every named builder follows one order: create the control, store it in the inherited
        ''' field, set TemplateControl, then apply the skin and properties. The field therefore
        ''' refers to the same instance the page renders. This hidden field gets no value here, so
        ''' it renders empty until other code sets one, and its value returns with each postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnExamTypeID() As HiddenField
            Dim hiddenField As HiddenField = New HiddenField()
            hdnExamTypeID = hiddenField
            hiddenField.TemplateControl = Me
            hiddenField.ID = "hdnExamTypeID"
            Return hiddenField
        End Function

        ''' <summary>
        ''' Fills the table heading cell that spans both columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim tableLabel As Label = New Label()
            lbTable = tableLabel
            tableLabel.TemplateControl = Me
            ' The skin is applied before the properties below are assigned, so the values set here
            ' override the skin.
            tableLabel.ApplyStyleSheetSkin(Me)
            tableLabel.ID = "lbTable"
            tableLabel.Text = "Fees Items that are waived by Scholarships"
            Return tableLabel
        End Function

        ''' <summary>
        ''' The "(*)" in this text refers to the "*" each validator shows beside a field that fails.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim informLabel As Label = New Label()
            lblinform = informLabel
            informLabel.TemplateControl = Me
            informLabel.ApplyStyleSheetSkin(Me)
            informLabel.ID = "lblinform"
            informLabel.Text = "Columns marked (*) are Required"
            Return informLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbScholarship() As Label
            Dim scholarshipLabel As Label = New Label()
            lbScholarship = scholarshipLabel
            scholarshipLabel.TemplateControl = Me
            scholarshipLabel.ApplyStyleSheetSkin(Me)
            scholarshipLabel.ID = "lbScholarship"
            scholarshipLabel.Text = "Scholarship:"
            Return scholarshipLabel
        End Function

        ''' <summary>
        ''' Builds the placeholder entry for the scholarship list. Its empty Value is what
        ''' RequiredFieldValidator3 treats as missing.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds the placeholder to the list's Items during construction, before any data binding
        ''' can append rows after it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        ''' <summary>
        ''' Builds the scholarship list with its placeholder, binding fields, and the postback
        ''' wiring that lets a change reach the page before Save.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControldopScholarship() As DropDownList
            Dim scholarshipList As DropDownList = New DropDownList()
            dopScholarship = scholarshipList
            scholarshipList.TemplateControl = Me
            scholarshipList.ApplyStyleSheetSkin(Me)
            scholarshipList.ID = "dopScholarship"
            ' AppendDataBoundItems keeps the "-" entry with its empty value at the top when
            ' scholarships are bound. Binding again without clearing Items adds a second copy of
            ' every row.
            scholarshipList.AppendDataBoundItems = True
            ' A selection change posts back at once to dopScholarship_SelectedIndexChanged. A
            ' DropDownList does not cause validation by default, so the "Validator" group does not
            ' block this postback.
            scholarshipList.AutoPostBack = True
            ' Rows bound to this list must expose Name and ScholarshipID.
            scholarshipList.DataTextField = "Name"
            scholarshipList.DataValueField = "ScholarshipID"
            scholarshipList.Width = New Unit(300.0R, UnitType.Pixel)
            __BuildControl__control2(scholarshipList.Items)
            ' The handler fires during postback event processing, after Load, only when the posted
            ' selection differs from the one kept in view state.
            AddHandler scholarshipList.SelectedIndexChanged, AddressOf Me.dopScholarship_SelectedIndexChanged
            Return scholarshipList
        End Function

        ''' <summary>
        ''' Ties the scholarship list to the "Validator" group, so only controls that validate that
        ''' group, such as btnSave, check it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim validator As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator3 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator3"
            ' The validator treats an empty value as missing, so leaving the "-" entry selected
            ' fails validation.
            validator.ControlToValidate = "dopScholarship"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            ' For a validator, a literal child becomes its Text, so "*" appears inline beside the
            ' list. ErrorMessage "Required" is the text a validation summary would show.
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim itemLabel As Label = New Label()
            Label1 = itemLabel
            itemLabel.TemplateControl = Me
            itemLabel.ApplyStyleSheetSkin(Me)
            itemLabel.ID = "Label1"
            itemLabel.Text = "Fees Item:"
            Return itemLabel
        End Function

        ''' <summary>
        ''' Builds the placeholder for the fees item list, with the same empty value the scholarship
        ''' placeholder uses.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Adds the fees item placeholder before any bound rows, in the same way as the scholarship
        ''' list.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopFeesItem() As DropDownList
            Dim itemList As DropDownList = New DropDownList()
            dopFeesItem = itemList
            itemList.TemplateControl = Me
            itemList.ApplyStyleSheetSkin(Me)
            itemList.ID = "dopFeesItem"
            ' This list follows the same placeholder rule as the scholarship list. There is no
            ' AutoPostBack here, so a fees item choice reaches the server only with Save.
            itemList.AppendDataBoundItems = True
            ' Rows bound to this list must expose ItemName and FeesItemID.
            itemList.DataTextField = "ItemName"
            itemList.DataValueField = "FeesItemID"
            itemList.Width = New Unit(241.0R, UnitType.Pixel)
            __BuildControl__control4(itemList.Items)
            Return itemList
        End Function

        ''' <summary>
        ''' Fails while the fees item list still has its "-" placeholder selected, because that
        ''' entry's value is empty.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ControlToValidate = "dopFeesItem"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim percentageLabel As Label = New Label()
            Label2 = percentageLabel
            percentageLabel.TemplateControl = Me
            percentageLabel.ApplyStyleSheetSkin(Me)
            percentageLabel.ID = "Label2"
            percentageLabel.Text = "Percentage:"
            Return percentageLabel
        End Function

        ''' <summary>
        ''' The box starts at 100 on first render. After a postback it keeps the posted text through
        ''' view state and form data.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPercentage() As TextBox
            Dim percentageBox As TextBox = New TextBox()
            txtPercentage = percentageBox
            percentageBox.TemplateControl = Me
            percentageBox.ApplyStyleSheetSkin(Me)
            percentageBox.ID = "txtPercentage"
            percentageBox.Width = New Unit(67.0R, UnitType.Pixel)
            ' The default is a full waiver.
            percentageBox.Text = "100"
            Return percentageBox
        End Function

        ''' <summary>
        ''' Checks the percentage box against a numeric range in the "Validator" group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim validator As RangeValidator = New RangeValidator()
            RangeValidator1 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RangeValidator1"
            ' This message reaches a validation summary. Beside the box only "*" is shown.
            validator.ErrorMessage = "Double Required"
            ' Accepts 0 through 100 inclusive as a Double. For example, 0, 12.5 and 100 pass,
            ' while -1 and 100.5 fail. A RangeValidator does not check an empty box, which is why
            ' RequiredFieldValidator2 also watches this box.
            validator.ControlToValidate = "txtPercentage"
            validator.MaximumValue = "100"
            validator.MinimumValue = "0"
            ' With Double the bounds are compared as numbers. Typed "9" lies between 0 and 100 and
            ' passes, although "9" would sort after "100" as a string.
            validator.Type = ValidationDataType.Double
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Catches the empty box that the range validator lets through. With both validators, ""
        ''' fails here, "abc" and "150" fail the range check, and "75" passes both.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            validator.ControlToValidate = "txtPercentage"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        ''' <summary>
        ''' Builds the only control on the form that validates the "Validator" group and submits the
        ''' chosen scholarship, fees item and percentage.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim saveButton As Button = New Button()
            btnSave = saveButton
            saveButton.TemplateControl = Me
            saveButton.ApplyStyleSheetSkin(Me)
            saveButton.ID = "btnSave"
            saveButton.Text = "Save"
            saveButton.CssClass = "button"
            ' Save validates only the "Validator" group: both required lists, the range and the
            ' required percentage. Client script stops the submit when any of them fails. On the
            ' server btnSave_Click still runs, and Page.IsValid reports the result.
            saveButton.ValidationGroup = "Validator"
            AddHandler saveButton.Click, AddressOf Me.btnSave_Click
            Return saveButton
        End Function

        ''' <summary>
        ''' First grid column. It shows each row's Name value as text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Scholarship Name"
            field.DataField = "Name"
            Return field
        End Function

        ''' <summary>
        ''' Second grid column, showing ItemName. Rows from the same source as the fees item list
        ''' would match this field name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Fees Item"
            field.DataField = "ItemName"
            Return field
        End Function

        ''' <summary>
        ''' Percentage column. No DataFormatString is set, so the value shows in its default string
        ''' form, for example 12.5 as "12.5".
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Percentage"
            field.DataField = "Percentage"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            ' There are two static strings with one bound slot between them: static 0, then bound
            ' 0 (the WaivingID), then static 1. For WaivingID 42 this gives
            ' href="SchShipWaivings.aspx?WaivingID=42".
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "    <a href=""SchShipWaivings.aspx?WaivingID=")
            ' Closes the href attribute and wraps the edit icon in the link. Following it requests
            ' this same page with the row's WaivingID in the query string.
            literal.SetStaticString(1, """>" & vbCrLf & "    <img src=""../../images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "    </a>" & vbCrLf & "    ")
            ' The handler runs once for each row, when the grid's DataBind reaches that row's
            ' template.
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control12
            Return literal
        End Function

        ''' <summary>
        ''' Fills the literal's one bound slot for the row being bound. DataBinder.Eval looks up
        ''' WaivingID by name at run time and throws HttpException if the row object has no such
        ''' member. A Nothing or DBNull value converts to an empty string, giving an href that ends
        ''' in "WaivingID=".
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The binding container must implement IDataItemContainer, as a GridViewRow does.
            ' Placing this template outside a data-bound row makes the cast fail.
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' The value is converted with the current culture and inserted into the href as is.
            literal.SetDataBoundString(0, System.Convert.ToString(DataBinder.Eval(container.DataItem, "WaivingID"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The template builder calls this once per row and adds the edit link literal to that
        ''' row's cell container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Passing Nothing as the extract method means the template supplies no two-way bound
        ''' values back to the grid.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        ''' <summary>
        ''' Builds one delete link per row. It is not stored in a page field, so code reaching it
        ''' must call FindControl("lbtnDelete") on the row. Each GridViewRow is a naming container,
        ''' so the repeated ID stays unique on the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LinkButton
            Dim deleteButton As LinkButton = New LinkButton()
            deleteButton.TemplateControl = Me
            deleteButton.ApplyStyleSheetSkin(Me)
            deleteButton.ID = "lbtnDelete"
            ' The confirm result is returned from the click, so choosing Cancel in the dialog
            ' stops the postback.
            deleteButton.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' CommandName "Delete" makes the GridView raise RowDeleting for the clicked row,
            ' handled by grd_Delete. The link has no ValidationGroup, so the form's "Validator"
            ' group does not block a delete.
            deleteButton.CommandName = "Delete"
            Dim parser As IParserAccessor = deleteButton
            ' This literal becomes the link's content, so the clickable area is the delete icon.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return deleteButton
        End Function

        ''' <summary>
        ''' Wraps the delete link in whitespace literals inside the row's cell and builds a new link
        ''' for each row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control15()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' The Delete column's template builds its content through __BuildControl__control14 for
        ''' each row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        ''' <summary>
        ''' The order of the Add calls is the column order: Scholarship Name, Fees Item, Percentage,
        ''' Edit, Delete. Reordering these calls reorders the rendered columns.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As DataControlFieldCollection)
            Dim scholarshipField As BoundField = __BuildControl__control7()
            __ctrl.Add(scholarshipField)
            Dim itemField As BoundField = __BuildControl__control8()
            __ctrl.Add(itemField)
            Dim percentageField As BoundField = __BuildControl__control9()
            __ctrl.Add(percentageField)
            Dim editField As TemplateField = __BuildControl__control10()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control13()
            __ctrl.Add(deleteField)
        End Sub

        ''' <summary>
        ''' Builds the grid that lists waivings. Its fields require Name, ItemName, Percentage and
        ''' WaivingID on every bound row.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlgrdExamTypes() As GridView
            Dim grid As GridView = New GridView()
            grdExamTypes = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdExamTypes"
            ' Only the five declared columns render. Data bound to the grid must supply Name,
            ' ItemName, Percentage and WaivingID.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "WaivingID"
            ' WaivingID is kept per row in DataKeys, so grd_Delete can read the key of the clicked
            ' row without a visible column for it.
            grid.DataKeyNames = keyNames
            __BuildControl__control6(grid.Columns)
            ' No DataSourceID is set here, so the GridView deletes nothing itself. grd_Delete
            ' receives the row index and the row's DataKeys, and any removal or rebinding is left
            ' to it.
            AddHandler grid.RowDeleting, AddressOf Me.grd_Delete
            Return grid
        End Function

        ''' <summary>
        ''' Builds the mainContent region in render order. The order of AddParsedSubObject calls is
        ''' the order of the HTML. The table tags are split across several literals, so a change to
        ''' one literal must keep the open and close tags balanced with the others. Each validator
        ''' directly follows the control it checks, so its "*" renders next to that control.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hiddenField As HiddenField = __BuildControlhdnExamTypeID()
            parser.AddParsedSubObject(hiddenField)
            ' Opens the form table and the heading row that holds lbTable.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & " <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "<tbody>" & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim scholarshipLabel As Label = __BuildControllbScholarship()
            parser.AddParsedSubObject(scholarshipLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim scholarshipList As DropDownList = __BuildControldopScholarship()
            parser.AddParsedSubObject(scholarshipList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim scholarshipValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(scholarshipValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim itemLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(itemLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim itemList As DropDownList = __BuildControldopFeesItem()
            parser.AddParsedSubObject(itemList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim itemValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(itemValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim percentageLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(percentageLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim percentageBox As TextBox = __BuildControltxtPercentage()
            parser.AddParsedSubObject(percentageBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim rangeValidator As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(rangeValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim percentageValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(percentageValidator)
            ' Closes the last input row and opens the footer row that centres Save and Cancel.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & vbCrLf & vbCrLf & "</tbody>" & vbCrLf & "<tfoot>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain client-side navigation to Default.aspx. It neither posts back nor
            ' validates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</tfoot>" & vbCrLf & "</table>" & vbCrLf & " <p>&nbsp;</p>" & vbCrLf & "<hr />" & vbCrLf & "    "))
            ' The grid sits after the form table and the rule, outside the table, so it renders as
            ' a separate listing.
            Dim grid As GridView = __BuildControlgrdExamTypes()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_setups_schshipwaivings_aspx)
            ' Set while the control tree is built, before PreInit, so code-behind can still
            ' replace it in PreInit.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            ' This is the title the page renders with unless other code replaces it.
            __ctrl.Title = "Untitled Page"
            ' InitializeCulture runs before any control is built, so culture-dependent parsing and
            ' formatting on this page use the culture it sets.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iAdmin.master, or applying the
            ' master fails.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            ' Only whitespace is added to the page itself. With a master page, all visible markup
            ' on this page comes through the mainContent template.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The framework calls this on every request before Init, so the whole control tree is
        ''' rebuilt for each request. The base call comes first, the tree is built next, and the
        ''' shared dependencies are added after that. Input validation is switched on last.
        ''' </summary>
        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' From here on, reads of Form, QueryString or Cookies that contain markup-like input
            ' throw HttpRequestValidationException.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns the same constant for every instance and every call.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1233854639
        End Function

        ''' <summary>
        ''' Passes the request to the base page, which runs the full life cycle, including
        ''' FrameworkInitialize, the events and rendering.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

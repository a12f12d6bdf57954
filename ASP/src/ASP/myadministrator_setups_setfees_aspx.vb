' Builds the control tree for the fee-setup administration page when a request arrives, instead of
' parsing markup. Each __BuildControl function creates one control, stores it in the matching
' inherited field, sets its properties and returns it. Container builders add those controls
' between literal HTML fragments in render order. FrameworkInitialize is the entry point: it
' points the page at the shared string resource, then calls __BuildControlTree, which registers
' __BuildControlContent1 as the template for the master page's mainContent placeholder. The
' constructor fills three shared fields once per application domain, and FrameworkInitialize reads
' them. The page has two input sections, fee items and classes, each tied to its own validation
' group.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page type served for ~/myAdministrator/Setups/SetFees.aspx. It inherits
    ''' myAdministrator_Setups_SetFees and uses that class's control fields and event handlers,
    ''' which this class assigns and wires but does not declare.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_setfees_aspx
        Inherits myAdministrator_Setups_SetFees

        ''' <summary>
        ''' Shared by every instance of the page. The first construction sets it to True, and later
        ''' constructions skip the one-time setup of stringResource and fileDependencies.
        ''' </summary>
        Private Shared initialized As Boolean
        ''' <summary>
        ''' Result of ReadStringResource, kept for the lifetime of the type. FrameworkInitialize
        ''' hands it to SetStringResourcePointer so that CreateResourceBasedLiteralControl in
        ''' __BuildControlContent1 can take markup from it.
        ''' </summary>
        Private Shared stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four virtual paths listed in the constructor. Each request passes it
        ''' to AddWrappedFileDependencies in FrameworkInitialize.
        ''' </summary>
        Private Shared fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before anything else, so that relative paths on this page,
            ' such as the master page file, resolve against the SetFees.aspx location.
            Me.AppRelativeVirtualPath = "~/myAdministrator/Setups/SetFees.aspx"
            ' Only the first instance does this work. Later instances reuse the shared values, so
            ' the resource read and dependency wrapping happen once rather than per request.
            If Not initialized Then
                stringResource = Me.ReadStringResource()
                ' VB declares arrays by upper bound, so (3) gives four slots, indexes 0 to 3, one
                ' for each path below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/SetFees.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/SetFees.aspx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' Set only after both shared fields are assigned, so any instance that later sees
                ' True finds stringResource and fileDependencies already filled.
                initialized = True
            End If
            ' Runs on every construction, not only the first. ScriptTimeout is in seconds, so
            ' 30000000 is about 347 days (30000000 / 86400 ≈ 347.2).
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            ' Every builder stores its new control in the inherited field at once, before setting
            ' properties. The base class handlers reach the control through that field. If the
            ' builder never runs, the field stays Nothing.
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ' Ties the control to this page, so relative URLs and resources inside it resolve
            ' against the page's TemplateControl.
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As Label
            Dim ctrl As New Label()
            lbTable = ctrl
            ctrl.TemplateControl = Me
            ' The stylesheet skin is applied before the explicit settings below. As a result, the
            ' ID, Text and other values assigned afterwards win over any skin value for the same
            ' property.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ' Fixed heading text. The base class can still overwrite it through the lbTable field.
            ctrl.Text = "Set Fees for Classes"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As Label
            Dim ctrl As New Label()
            lblinform = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblinform"
            ctrl.Text = "Columns marked (*) are Required"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblAInfo() As Label
            Dim ctrl As New Label()
            lblAInfo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAInfo"
            ctrl.Text = "Fees Items"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbClassCat() As Label
            Dim ctrl As New Label()
            lbClassCat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbClassCat"
            ctrl.Text = "Item:"
            Return ctrl
        End Function

        ''' <summary>
        ''' The empty Value matters because the RequiredFieldValidator on dopFeesItem keeps its
        ''' default InitialValue of an empty string. Leaving "-" selected therefore counts as no
        ''' choice and fails validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlFeesItemBlankItem() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Text = "-"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlFeesItemItems(items As ListItemCollection)
            ' Added while the tree is built, so the blank "-" item always sits at index 0, ahead
            ' of any data-bound items.
            Dim blankItem As ListItem = __BuildControlFeesItemBlankItem()
            items.Add(blankItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopFeesItem() As DropDownList
            Dim ctrl As New DropDownList()
            dopFeesItem = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopFeesItem"
            ' Keeps the static "-" item when the list is data bound. Without it, binding would
            ' wipe the item list. With it, binding twice on one request appends the bound rows
            ' twice.
            ctrl.AppendDataBoundItems = True
            ' The bound source must expose ItemName (shown text) and FeesItemID (posted value).
            ' Binding to a source without either column throws.
            ctrl.DataTextField = "ItemName"
            ctrl.DataValueField = "FeesItemID"
            ctrl.Width = New Unit(250.0, UnitType.Pixel)
            ' Picking a fee item does not post back. Its value reaches the server only when a
            ' button submits the form.
            ctrl.AutoPostBack = False
            __BuildControlFeesItemItems(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            ' This validator and RequiredFieldValidator5 share group ListValidator with btnAdd, so
            ' only btnAdd triggers them. Save and Add-class do not.
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "dopFeesItem"
            ctrl.ErrorMessage = "RequiredFieldValidator"
            ctrl.ValidationGroup = "ListValidator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child becomes the text shown next to the field when validation fails.
            ' ErrorMessage is what a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Amount:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAmount() As TextBox
            Dim ctrl As New TextBox()
            txtAmount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAmount"
            ctrl.Width = New Unit(81.0, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            ' Checks txtAmount as a Double between 0 and 100000 inclusive. For example, "2500.50"
            ' passes, while "-1", "100001" and "abc" fail. An empty box passes this check, which
            ' is why RequiredFieldValidator5 also validates txtAmount.
            Dim ctrl As New RangeValidator()
            RangeValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ErrorMessage = "RangeValidator"
            ctrl.ControlToValidate = "txtAmount"
            ' The bounds are strings but are compared as Double because of Type below. They are
            ' read at validation time, so the order of these assignments does not matter.
            ctrl.MaximumValue = "100000"
            ctrl.MinimumValue = "0"
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "ListValidator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ' Pairs with RangeValidator1. Together they require txtAmount to be non-empty and in
            ' range before btnAdd's Click handler sees a valid page.
            ctrl.ControlToValidate = "txtAmount"
            ctrl.ErrorMessage = "RequiredFieldValidator"
            ctrl.ValidationGroup = "ListValidator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim ctrl As New Label()
            Label4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label4"
            ctrl.Text = "Total Amount:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTotalAmount() As TextBox
            ' Read-only on purpose. ASP.NET ignores the posted value of a ReadOnly TextBox, so any
            ' change to Text must come from server code and then persists through view state. It
            ' starts at "0".
            Dim ctrl As New TextBox()
            txtTotalAmount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTotalAmount"
            ctrl.ReadOnly = True
            ctrl.Width = New Unit(79.0, UnitType.Pixel)
            ctrl.Text = "0"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnAdd() As Button
            Dim ctrl As New Button()
            btnAdd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnAdd"
            ctrl.Text = "Add to list"
            ctrl.CssClass = "button"
            ' Because CausesValidation defaults to True, clicking runs only the ListValidator
            ' group. Client-side script blocks the postback when that group fails, and on the
            ' server the group is validated before btnAdd_Click runs.
            ctrl.ValidationGroup = "ListValidator"
            ' Click goes to btnAdd_Click, which this class does not declare.
            AddHandler ctrl.Click, AddressOf btnAdd_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlItemNameField() As BoundField
            Dim ctrl As New BoundField()
            ' DataField must match a column or property in whatever grd_list is bound to, or
            ' binding throws. The same holds for Amount below.
            ctrl.DataField = "ItemName"
            ctrl.HeaderText = "Item Name"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAmountField() As BoundField
            Dim ctrl As New BoundField()
            ctrl.DataField = "Amount"
            ctrl.HeaderText = "Amount"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlListEditLink() As LinkButton
            ' CommandName Edit makes the GridView raise RowEditing, handled by grd_list_Edit, when
            ' this link is clicked. The ID lbtnEdit repeats in every row. Each GridViewRow is a
            ' naming container, so the rendered IDs stay unique.
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnEdit"
            ctrl.CommandName = "Edit"
            Dim parser As IParserAccessor = ctrl
            ' The link's only content is an image tag, so the icon is the clickable area.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlListEditTemplate(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editLink As LinkButton = __BuildControlListEditLink()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlListEditField() As TemplateField
            Dim ctrl As New TemplateField()
            ' Wraps the build method as the Edit column's ItemTemplate. Passing Nothing for the
            ' extract function means the template yields no values for two-way binding.
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlListEditTemplate), Nothing)
            ctrl.HeaderText = "Edit"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlListDeleteLink() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' Clicking Cancel in the browser confirm returns false and stops the postback.
            ' Clicking OK lets it post, and CommandName Delete then raises RowDeleting, handled by
            ' grd_list_Delete.
            ctrl.OnClientClick = "return confirm('Sure you want to remove this from the list?')"
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlListDeleteTemplate(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As LinkButton = __BuildControlListDeleteLink()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlListDeleteField() As TemplateField
            Dim ctrl As New TemplateField()
            ' Same construction as the Edit column, using the delete template. It has no two-way
            ' bound values either.
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlListDeleteTemplate), Nothing)
            ctrl.HeaderText = "Delete"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlListColumns(fields As DataControlFieldCollection)
            Dim itemNameField As BoundField = __BuildControlItemNameField()
            fields.Add(itemNameField)
            Dim amountField As BoundField = __BuildControlAmountField()
            fields.Add(amountField)
            Dim editField As TemplateField = __BuildControlListEditField()
            fields.Add(editField)
            Dim deleteField As TemplateField = __BuildControlListDeleteField()
            fields.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd_list() As GridView
            Dim ctrl As New GridView()
            grd_list = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd_list"
            ' With auto-generation off, only the four columns built below appear, whatever extra
            ' fields the bound source carries.
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            ' Two key slots (upper bound 1). Each row then keeps its FeesItemID and Amount in
            ' DataKeys, which survive postbacks in control state and can be read in the delete and
            ' edit handlers by row index.
            Dim keyNames(1) As String
            keyNames(0) = "FeesItemID"
            keyNames(1) = "Amount"
            grid.DataKeyNames = keyNames
            ' Columns are added before any binding, so they exist when the GridView later creates
            ' rows from data or from view state.
            __BuildControlListColumns(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf grd_list_Delete
            AddHandler ctrl.RowEditing, AddressOf grd_list_Edit
            ' RowCreated fires for every row the grid creates, including header and footer rows.
            ' It fires both on binding and when rows are rebuilt on postback. grd_OnRow also
            ' serves grd_Class_List; the sender tells which grid raised it.
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel5() As Label
            Dim ctrl As New Label()
            Label5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label5"
            ctrl.Text = "Classes Details"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel8() As Label
            Dim ctrl As New Label()
            Label8 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label8"
            ctrl.Text = "The Fees above applies to the class(es) below"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim ctrl As New Label()
            ' This and the other controls inside pnlClass set no TemplateControl but are otherwise
            ' built the same way.
            Label3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label3"
            ctrl.Text = "Term:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTermBlankItem() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Text = "-"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTermItems(items As ListItemCollection)
            Dim blankItem As ListItem = __BuildControlTermBlankItem()
            items.Add(blankItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopTerm() As DropDownList
            Dim ctrl As New DropDownList()
            ' Term, academic year, class and boarding controls are children of pnlClass, not of
            ' the content container directly. Hiding pnlClass hides all of them at once.
            dopTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopTerm"
            ' As with dopFeesItem, the "-" item survives binding. The source must supply TermName
            ' and TermID columns.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "TermName"
            ctrl.DataValueField = "TermID"
            ctrl.Width = New Unit(200.0, UnitType.Pixel)
            ' dopTerm is the only control on the page that posts back on a selection change. The
            ' change raises SelectedIndexChanged, handled by dopTerm_SelectedIndexChanged, when
            ' the posted value differs from the value in view state.
            ctrl.AutoPostBack = True
            __BuildControlTermItems(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopTerm_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ctrl.ControlToValidate = "dopTerm"
            ctrl.ErrorMessage = "RequiredFieldValidator"
            ' Group Validator matches btnAddClass, so the term and class checks run only for that
            ' button, separate from the fee-item group.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel6() As Label
            Dim ctrl As New Label()
            Label6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label6"
            ctrl.Text = "Academic Year:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAccYear() As TextBox
            Dim ctrl As New TextBox()
            txtAccYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAccYear"
            ' Read-only like txtTotalAmount. Any value shown here must be set by server code,
            ' because a posted change would be ignored.
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassBlankItem() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Text = "-"
            ctrl.Value = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlClassItems(items As ListItemCollection)
            Dim blankItem As ListItem = __BuildControlClassBlankItem()
            items.Add(blankItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' Keeps the "-" item through binding. The source must supply ClassName and ClassID.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(200.0, UnitType.Pixel)
            __BuildControlClassItems(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "RequiredFieldValidator"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel7() As Label
            Dim ctrl As New Label()
            Label7 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label7"
            ctrl.Text = "Boarding?:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBoardingYesItem() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Text = "Yes"
            ' SelectedValue is the string "true" or "false", not a Boolean.
            ctrl.Value = "true"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBoardingNoItem() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Text = "No"
            ctrl.Value = "false"
            ' No is preselected, so radBoarding always posts one of its two values. That is why no
            ' validator guards it.
            ctrl.Selected = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlBoardingItems(items As ListItemCollection)
            Dim yesItem As ListItem = __BuildControlBoardingYesItem()
            items.Add(yesItem)
            Dim noItem As ListItem = __BuildControlBoardingNoItem()
            items.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradBoarding() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radBoarding = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radBoarding"
            ' Renders the Yes and No choices side by side instead of stacked.
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            __BuildControlBoardingItems(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnAddClass() As Button
            Dim ctrl As New Button()
            btnAddClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnAddClass"
            ctrl.Text = "Add to list"
            ctrl.CssClass = "button"
            ' Runs only the Validator group, which means RequiredFieldValidator4 and
            ' RequiredFieldValidator3. Click goes to btnAddClass_Click.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnAddClass_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClass() As Panel
            Dim ctrl As New Panel()
            pnlClass = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlClass"
            ' Each call adds the next child, and children render in the order added. The literal
            ' table-row markup and the controls therefore interleave exactly as written here.
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("            " & vbCrLf & "            " & vbCrLf & "              <tr>" & vbCrLf & "                <td>"))
            Dim termLabel As Label = __BuildControlLabel3()
            parser.AddParsedSubObject(termLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim termList As DropDownList = __BuildControldopTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim termValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(termValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim yearLabel As Label = __BuildControlLabel6()
            parser.AddParsedSubObject(yearLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim yearBox As TextBox = __BuildControltxtAccYear()
            parser.AddParsedSubObject(yearBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim classLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim boardingLabel As Label = __BuildControlLabel7()
            parser.AddParsedSubObject(boardingLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim boardingList As RadioButtonList = __BuildControlradBoarding()
            parser.AddParsedSubObject(boardingList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "              <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim addClassButton As Button = __BuildControlbtnAddClass()
            parser.AddParsedSubObject(addClassButton)
            ' The panel ends after the Add-class button's row. grd_Class_List is added outside the
            ' panel, so hiding pnlClass leaves that grid visible.
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAccYearField() As BoundField
            Dim ctrl As New BoundField()
            ' These four bound columns read AccYear, Term, Class and Boarding from the data
            ' source.
            ctrl.DataField = "AccYear"
            ctrl.HeaderText = "Academic Year"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlTermField() As BoundField
            Dim ctrl As New BoundField()
            ctrl.DataField = "Term"
            ctrl.HeaderText = "Term"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassField() As BoundField
            Dim ctrl As New BoundField()
            ctrl.DataField = "Class"
            ctrl.HeaderText = "Class"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlBoardingField() As BoundField
            Dim ctrl As New BoundField()
            ctrl.DataField = "Boarding"
            ctrl.HeaderText = "Boarding?"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassEditLink() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Same ID and command as the fee-item grid's Edit link. On this grid, RowEditing goes
            ' to grd_Class_list_Edit.
            ctrl.ID = "lbtnEdit"
            ctrl.CommandName = "Edit"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/pencil-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlClassEditTemplate(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editLink As LinkButton = __BuildControlClassEditLink()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassEditField() As TemplateField
            Dim ctrl As New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlClassEditTemplate), Nothing)
            ctrl.HeaderText = "Edit"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassDeleteLink() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnDelete"
            ' After the browser confirm, Delete raises RowDeleting on this grid, handled by
            ' grd_Class_List_Delete.
            ctrl.OnClientClick = "return confirm('Sure you want to remove this from the list?')"
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlClassDeleteTemplate(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As LinkButton = __BuildControlClassDeleteLink()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlClassDeleteField() As TemplateField
            Dim ctrl As New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlClassDeleteTemplate), Nothing)
            ctrl.HeaderText = "Delete"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlClassListColumns(fields As DataControlFieldCollection)
            Dim accYearField As BoundField = __BuildControlAccYearField()
            fields.Add(accYearField)
            Dim termField As BoundField = __BuildControlTermField()
            fields.Add(termField)
            Dim classField As BoundField = __BuildControlClassField()
            fields.Add(classField)
            Dim boardingField As BoundField = __BuildControlBoardingField()
            fields.Add(boardingField)
            Dim editField As TemplateField = __BuildControlClassEditField()
            fields.Add(editField)
            Dim deleteField As TemplateField = __BuildControlClassDeleteField()
            fields.Add(deleteField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd_Class_List() As GridView
            Dim ctrl As New GridView()
            grd_Class_List = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd_Class_List"
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            ' Four keys (upper bound 3). The bound source must carry TermID and ClassID as well as
            ' the displayed Term and Class values, because missing key columns make binding throw.
            ' The delete and edit handlers can read all four from DataKeys by row index.
            Dim keyNames(3) As String
            keyNames(0) = "TermID"
            keyNames(1) = "ClassID"
            keyNames(2) = "Boarding"
            keyNames(3) = "AccYear"
            grid.DataKeyNames = keyNames
            __BuildControlClassListColumns(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf grd_Class_List_Delete
            AddHandler ctrl.RowEditing, AddressOf grd_Class_list_Edit
            ' The same RowCreated handler as grd_list.
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As New Button()
            ' btnSave sets no ValidationGroup, so it validates only validators with no group.
            ' Every validator on this page has a group, so Save never triggers any of them. Click
            ' goes to btnSave_Click.
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save"
            ctrl.CssClass = "button"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim hiddenId As HiddenField = __BuildControlhdnID()
            ' hdnID renders as a hidden input, so a value the server puts in it posts back with
            ' the form.
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & " <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody> " & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim infoLabel As Label = __BuildControllblAInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "        </thead>           " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim itemLabel As Label = __BuildControllbClassCat()
            parser.AddParsedSubObject(itemLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim feesItemList As DropDownList = __BuildControldopFeesItem()
            parser.AddParsedSubObject(feesItemList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim feesItemValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(feesItemValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim amountLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(amountLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim amountBox As TextBox = __BuildControltxtAmount()
            parser.AddParsedSubObject(amountBox)
            Dim amountRange As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(amountRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim amountValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(amountValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>             " & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim totalLabel As Label = __BuildControlLabel4()
            parser.AddParsedSubObject(totalLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim totalBox As TextBox = __BuildControltxtTotalAmount()
            parser.AddParsedSubObject(totalBox)
            ' txtTotalAmount sits between the amount input and btnAdd.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>                " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim addButton As Button = __BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim itemGrid As GridView = __BuildControlgrd_list()
            parser.AddParsedSubObject(itemGrid)
            parser.AddParsedSubObject(New LiteralControl("                   " & vbCrLf & "                    </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    &nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "           <thead>          " & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim classesLabel As Label = __BuildControlLabel5()
            parser.AddParsedSubObject(classesLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>            " & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim appliesLabel As Label = __BuildControlLabel8()
            parser.AddParsedSubObject(appliesLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "            </thead>   " & vbCrLf & "            "))
            Dim classPanel As Panel = __BuildControlpnlClass()
            parser.AddParsedSubObject(classPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim classGrid As GridView = __BuildControlgrd_Class_List()
            parser.AddParsedSubObject(classGrid)
            ' Adds a block of markup taken from the shared string resource rather than an inline
            ' string. This only works after SetStringResourcePointer has run in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(118582, 270, True))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Back is plain HTML, not a server control. It navigates to Fees.aspx in the browser
            ' with no postback and no validation, so unsaved list changes stay behind.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Back"" onclick=""self.location='Fees.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>   " & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(pageControl As myadministrator_setups_setfees_aspx)
            ' The master page file must be set before PreInit ends. Setting it here, during
            ' FrameworkInitialize, satisfies that.
            pageControl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            pageControl.Title = "Untitled Page"
            ' Culture is set up before the content template is registered and before any content
            ' controls format text.
            Me.InitializeCulture()
            ' The key mainContent must match a ContentPlaceHolder ID in iAdmin.master, or ASP.NET
            ' throws when the master page applies its content. The template is only registered
            ' here; __BuildControlContent1 runs later.
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = pageControl
            ' The page's own top-level child is just whitespace. All visible content arrives
            ' through the master page and the mainContent template.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first. The string resource pointer is then set before the
            ' tree is built, since resource-based literals read from it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            __BuildControlTree(Me)
            ' Uses the shared list built once in the constructor.
            Me.AddWrappedFileDependencies(fileDependencies)
            ' Request collections read from now on are checked for potentially dangerous input. A
            ' flagged value throws HttpRequestValidationException when read.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -11745714
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

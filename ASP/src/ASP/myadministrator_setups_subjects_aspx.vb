' Builds the control tree for the subject setup page and wires it to event handlers and
' data-binding hooks defined in the inherited page class. The page runs inside a master page: the
' "headContent" slot gets a hidden field, and the "mainContent" slot gets an entry form and a
' paged grid of existing subjects. The form's validators and the Save button share one validation
' group, so Save posts back only when every field passes. The grid's rows are bound by code in the
' base class; this class supplies the columns and per-row templates that read SubjectName, Abbrev,
' SubAttestName, SubCat, SchoolID and SubjectID from each data item.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
''' <summary>
''' Concrete page type served for the Subjects.aspx path; it adds markup-defined controls on top of
''' the base class, and IRequiresSessionState gives its requests read/write session access.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_setups_subjects_aspx
    Inherits myAdministrator_Setups_Subjects
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances and requests, so the dependency list is built only by the first
    ''' constructor call in the application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the wrapped dependency list once built; FrameworkInitialize registers it on every
    ''' instance so the page is invalidated when any listed file changes.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set before anything else so that "~" paths and relative links resolve against the Setups
        ' folder.
        MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/Subjects.aspx"
        If Not __initialized Then
            ' VB array bounds are inclusive, so New String(3) gives four slots, indexes 0 to 3,
            ' one per dependency below.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/myAdministrator/Setups/Subjects.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
            dependencies(3) = "~/myAdministrator/Setups/Subjects.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' This runs on every construction, outside the one-time block, so each request's page
        ' instance applies it again.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Creates the hidden field and stores it in the inherited hdnID field, so base-class code can
    ''' read or set its value during postbacks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnID() As HiddenField
        Dim ctrl As New HiddenField()
        hdnID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnID"
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the "headContent" placeholder: whitespace literals around the hidden field, in markup
    ''' order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hiddenId As HiddenField = __BuildControlhdnID()
        parser.AddParsedSubObject(hiddenId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllbTable() As Label
        Dim ctrl As New Label()
        lbTable = ctrl
        ctrl.TemplateControl = Me
        ' Applying the stylesheet skin before ID and Text are set lets the explicit values below
        ' override whatever the skin supplies; the same order is kept in each builder here.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbTable"
        ctrl.Text = "Subjects Setup"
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
        ctrl.Text = "Subject Name:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSubject() As TextBox
        Dim ctrl As New TextBox()
        txtSubject = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSubject"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Blocks Save while the subject name box is empty; it only takes part because its group
    ''' matches the Save button's "Validater" group.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlreqSub() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqSub = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqSub"
        ctrl.ControlToValidate = "txtSubject"
        ctrl.ErrorMessage = "Value is required"
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        ' The "*" child content is what appears beside the box when validation fails; ErrorMessage
        ' is the text offered to any validation summary.
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' The label text holds an em tag; Label writes Text without encoding, so the browser renders
    ''' it as emphasis rather than literal angle brackets.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllblAbbr() As Label
        Dim ctrl As New Label()
        lblAbbr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAbbr"
        ctrl.Text = "Abreviation <em>max. 15 Symbols</em>:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAbbr() As TextBox
        Dim ctrl As New TextBox()
        txtAbbr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAbbr"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ControlToValidate = "txtAbbr"
        ctrl.ErrorMessage = "Value is required"
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblAttest() As Label
        Dim ctrl As New Label()
        lblAttest = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblAttest"
        ctrl.Text = "Subject Name for Attestation"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAttestName() As TextBox
        Dim ctrl As New TextBox()
        txtAttestName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAttestName"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        RequiredFieldValidator3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ControlToValidate = "txtAttestName"
        ctrl.ErrorMessage = "Value is required"
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblSort() As Label
        Dim ctrl As New Label()
        lblSort = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblSort"
        ctrl.Text = "Sort Index"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtsIndex() As TextBox
        Dim ctrl As New TextBox()
        txtsIndex = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtsIndex"
        ctrl.Width = New Unit(47.0R, UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Checks the sort index as a whole number from 0 to 1000 inclusive; like all validators except
    ''' RequiredFieldValidator, it passes an empty box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlvalRange() As RangeValidator
        Dim ctrl As New RangeValidator()
        valRange = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "valRange"
        ctrl.ControlToValidate = "txtsIndex"
        ctrl.ErrorMessage = "Whole Numbers are required"
        ' Range bounds are compared as integers because Type is Integer: "12" passes, "1001" and
        ' "-1" fail, and "3.5" fails because it is not an integer.
        ctrl.MaximumValue = "1000"
        ctrl.MinimumValue = "0"
        ctrl.Type = ValidationDataType.[Integer]
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblSubCat() As Label
        Dim ctrl As New Label()
        lblSubCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblSubCat"
        ctrl.Text = "Subject Category"
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder entry shown as "-" with an empty value; reqSubCat treats that empty value as
    ''' "nothing chosen".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Text = "-"
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As ListItemCollection)
        Dim item As ListItem = __BuildControl__control3()
        __ctrl.Add(item)
    End Sub

    ''' <summary>
    ''' Category drop-down: each bound row shows its Category column and posts its subCatID column
    ''' as the value.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldopSubCat() As DropDownList
        Dim ctrl As New DropDownList()
        dopSubCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopSubCat"
        ctrl.DataTextField = "Category"
        ctrl.DataValueField = "subCatID"
        ' Keeps the "-" placeholder at the top when data binding adds the category rows, instead
        ' of clearing the list first.
        ctrl.AppendDataBoundItems = True
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlreqSubCat() As RequiredFieldValidator
        Dim ctrl As New RequiredFieldValidator()
        reqSubCat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "reqSubCat"
        ' With InitialValue "" the validator fails while the selected value is still the
        ' placeholder's "", forcing a real category choice.
        ctrl.InitialValue = ""
        ctrl.ControlToValidate = "dopSubCat"
        ctrl.ErrorMessage = "Value is required"
        ctrl.ValidationGroup = "Validater"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("*"))
        Return ctrl
    End Function

    ''' <summary>
    ''' The Save button runs btnSave_Click in the base class, and only after the "Validater" group
    ''' has validated.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim ctrl As New Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save"
        ctrl.CssClass = "button"
        ' Same group as the five validators, so clicking Save checks all of them together on the
        ' client and the server.
        ctrl.ValidationGroup = "Validater"
        AddHandler ctrl.Click, AddressOf btnSave_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' The first three columns bind straight to data fields; a data item lacking a named field
    ''' makes the grid throw while binding.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As BoundField
        Dim field As New BoundField()
        field.DataField = "SubjectName"
        field.HeaderText = "Subject"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As BoundField
        Dim field As New BoundField()
        field.DataField = "Abbrev"
        field.HeaderText = "Abbreviation"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As New BoundField()
        field.DataField = "SubAttestName"
        field.HeaderText = "Attestation"
        Return field
    End Function

    ''' <summary>
    ''' Category cell literal with two static parts and one bound slot, rendered in the order static
    ''' 0, bound 0, static 1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control10
        Return literal
    End Function

    ''' <summary>
    ''' Runs once per grid row during data binding and fills the only bound slot of the category
    ''' literal.
    ''' </summary>
    Public Sub __DataBind__control10(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        ' The row's SubCat value goes through SubCategoryName, and whatever it returns becomes the
        ' cell text via a culture-aware string conversion.
        literal.SetDataBoundString(0, Convert.ToString(VelveRia.Classes.Utilities.FieldNames.SubCategoryName(MyBase.Eval("SubCat")), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(__ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control10()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "Category"
        Return field
    End Function

    ''' <summary>
    ''' Edit link literal with three static parts and two bound slots, rendered as static 0, bound
    ''' 0, static 1, bound 1, static 2, which yields one anchor tag around the edit icon.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                <a href=""Subjects.aspx?sID=")
        literal.SetStaticString(1, "&ID=")
        ' Root-relative image path: it resolves only where the site is served under /velveRia.
        literal.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control13
        Return literal
    End Function

    ''' <summary>
    ''' Fills the link's query string from the row: with SchoolID 4 and SubjectID 17 the anchor
    ''' points to Subjects.aspx?sID=4&amp;ID=17, reopening this page for that subject.
    ''' </summary>
    Public Sub __DataBind__control13(sender As Object, e As EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(CObj(literal.BindingContainer), IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("SchoolID"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("SubjectID"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(__ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control13()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12), Nothing)
        field.HeaderText = "Edit"
        Return field
    End Function

    ''' <summary>
    ''' One delete button is created in each row's template, so the fixed ID is unique within its
    ''' row's naming container.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lbtnDelete"
        ' If the user cancels the browser dialog, confirm returns false and the click posts
        ' nothing back.
        ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
        ' The "Delete" command name makes the grid raise RowDeleting, which grd_Delete handles,
        ' for the row holding this button.
        ctrl.CommandName = "Delete"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control16()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
        field.HeaderText = "Delete"
        Return field
    End Function

    ''' <summary>
    ''' Columns are added in display order: subject, abbreviation, attestation, category, edit,
    ''' delete.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(__ctrl As DataControlFieldCollection)
        Dim subjectField As BoundField = __BuildControl__control5()
        __ctrl.Add(subjectField)
        Dim abbreviationField As BoundField = __BuildControl__control6()
        __ctrl.Add(abbreviationField)
        Dim attestationField As BoundField = __BuildControl__control7()
        __ctrl.Add(attestationField)
        Dim categoryField As TemplateField = __BuildControl__control8()
        __ctrl.Add(categoryField)
        Dim editField As TemplateField = __BuildControl__control11()
        __ctrl.Add(editField)
        Dim deleteField As TemplateField = __BuildControl__control14()
        __ctrl.Add(deleteField)
    End Sub

    ''' <summary>
    ''' Grid of existing subjects with hand-defined columns; it pages 25 rows at a time and routes
    ''' delete, row-creation and page-change events to the base class handlers.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlgrd() As GridView
        Dim ctrl As New GridView()
        grd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grd"
        ctrl.AutoGenerateColumns = False
        ' A one-element key array: New String(0) has a single slot at index 0.
        Dim keyNames As String() = New String(0) {}
        keyNames(0) = "SubjectID"
        ' With SubjectID as the data key, a handler can read the clicked row's subject ID from the
        ' grid's DataKeys by row index.
        ctrl.DataKeyNames = keyNames
        ctrl.AllowPaging = True
        ' With paging on, a source of 60 rows shows as pages of 25, 25 and 10; the grid raises
        ' PageIndexChanging rather than moving to a new page on its own.
        ctrl.PageSize = 25
        __BuildControl__control4(ctrl.Columns)
        AddHandler ctrl.RowDeleting, AddressOf grd_Delete
        AddHandler ctrl.RowCreated, AddressOf grd_OnRow
        AddHandler ctrl.PageIndexChanging, AddressOf grd_PageIndexChanging
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills "mainContent" in markup order: a header with two labels, five labelled input rows each
    ''' followed by its validator, a Save and Cancel footer, then the grid below the table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
        Dim tableLabel As Label = __BuildControllbTable()
        parser.AddParsedSubObject(tableLabel)
        parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
        Dim informLabel As Label = __BuildControllblinform()
        parser.AddParsedSubObject(informLabel)
        parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim titleLabel As Label = __BuildControllbTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim subjectBox As TextBox = __BuildControltxtSubject()
        parser.AddParsedSubObject(subjectBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim subjectValidator As RequiredFieldValidator = __BuildControlreqSub()
        parser.AddParsedSubObject(subjectValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim abbrLabel As Label = __BuildControllblAbbr()
        parser.AddParsedSubObject(abbrLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim abbrBox As TextBox = __BuildControltxtAbbr()
        parser.AddParsedSubObject(abbrBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim abbrValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(abbrValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim attestLabel As Label = __BuildControllblAttest()
        parser.AddParsedSubObject(attestLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim attestBox As TextBox = __BuildControltxtAttestName()
        parser.AddParsedSubObject(attestBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim attestValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(attestValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim sortLabel As Label = __BuildControllblSort()
        parser.AddParsedSubObject(sortLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim sortBox As TextBox = __BuildControltxtsIndex()
        parser.AddParsedSubObject(sortBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim sortValidator As RangeValidator = __BuildControlvalRange()
        parser.AddParsedSubObject(sortValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
        Dim categoryLabel As Label = __BuildControllblSubCat()
        parser.AddParsedSubObject(categoryLabel)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim categoryList As DropDownList = __BuildControldopSubCat()
        parser.AddParsedSubObject(categoryList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim categoryValidator As RequiredFieldValidator = __BuildControlreqSubCat()
        parser.AddParsedSubObject(categoryValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
        Dim saveButton As Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        ' Cancel is a plain HTML button that navigates on the client to default.aspx, so it
        ' neither posts back nor triggers validation.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
        Dim subjectGrid As GridView = __BuildControlgrd()
        parser.AddParsedSubObject(subjectGrid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets page-level options and registers the two content templates; the templates are
    ''' instantiated later, when the master page's placeholders are built.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As myadministrator_setups_subjects_aspx)
        ' The master page must be chosen here, before PreInit completes, or ASP.NET rejects the
        ' assignment.
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        __ctrl.MaintainScrollPositionOnPostBack = True
        __ctrl.Title = "Untitled Page"
        ' Culture is set up before the content templates are registered, so formatting in later
        ' steps uses the request's culture.
        Me.InitializeCulture()
        ' The names must match placeholder IDs in the master page; a template with no matching
        ' placeholder makes the page fail to load.
        MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Builds the tree right after base initialization, registers the shared file dependencies, and
    ''' then turns on request validation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Turns on validation of form, query string and cookie values, so input the framework
        ' deems dangerous raises an error when first read.
        MyBase.Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed identifier for this page type, which ASP.NET uses when checking view state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1869891804
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

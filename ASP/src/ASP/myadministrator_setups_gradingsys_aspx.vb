' Builds the server control tree for the grading-system setup page, placed inside the iAdmin
' master page. The page has a form for a class group, a marks range, a grade, a grade point and a
' remark, and below it a grid of saved grades with edit and delete links. The constructor records
' the page path and collects its file dependencies once per application. FrameworkInitialize sets
' the master page, registers two content templates and turns on request validation. The
' content-template builders create each control, store it in the inherited field of the same name,
' set its properties and attach the inherited event handlers. Every input validator shares the
' group name the Save button uses, so all of them run together on Save.
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Implementing IHttpHandler lets the runtime send requests for GradingSys.aspx straight to
    ''' this class. Page handlers are not reused, so each request gets a fresh instance, and only
    ''' the two Shared fields below carry state from one request to the next.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myadministrator_setups_gradingsys_aspx
        Inherits Global.myAdministrator_Setups_GradingSys
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across every instance in the application domain. It stays False until the first
        ''' constructor has stored the dependency list, so later instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Opaque value returned by GetWrappedFileDependencies. It is typed Object because it is
        ''' only ever handed back to AddWrappedFileDependencies in FrameworkInitialize on each
        ''' request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Instance state, so it is set on every construction, unlike the dependency list. The
            ' framework resolves relative URLs for this page against this app-relative path.
            MyBase.AppRelativeVirtualPath = "~/myAdministrator/Setups/GradingSys.aspx"
            If Not __initialized Then
                ' A Visual Basic array bound of 3 gives four slots, one for each path assigned
                ' below. Listing another file also means raising the bound, or the extra
                ' assignment throws IndexOutOfRangeException.
                Dim dependencies(3) As String
                dependencies(0) = "~/myAdministrator/Setups/GradingSys.aspx"
                dependencies(1) = "~/myAdministrator/iAdmin.master"
                dependencies(2) = "~/myAdministrator/iAdmin.master.cs"
                dependencies(3) = "~/myAdministrator/Setups/GradingSys.aspx.cs"
                ' The wrapped list tells the runtime which files this page depends on. When the
                ' markup, the master page or either listed source file changes, the page is
                ' rebuilt.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set only after the wrapped list has been stored, so a constructor
                ' that sees True also finds __fileDependencies filled.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds. 30000000 seconds is about 347 days (30000000 /
            ' 86400), and ASP.NET applies this limit only when debug compilation is off.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            ' Assigning the inherited field first gives the rest of the page its handle to the
            ' control. ASP.NET allows only one ScriptManager per page, and this one sits in the
            ' head content.
            Dim ctrl As New ScriptManager()
            ScriptManager1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As HiddenField
            ' The hidden field round-trips its value through the posted form. It gets no value
            ' here, so it is empty on the first load until something sets it.
            Dim ctrl As New HiddenField()
            hdnID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            ' Controls render in the order they are added, so the whitespace literals keep the
            ' markup's line breaks between the ScriptManager and the hidden field.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManagerCtrl As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerCtrl)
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
            ' The theme skin is applied before ID and Text are set, so any value assigned
            ' afterwards overrides what the skin supplies. Every skinned builder below follows the
            ' same order.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTable"
            ctrl.Text = "Grading System Setup"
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
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Class Group:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            ' The "-" placeholder has an empty value, which matches RequiredFieldValidator6's
            ' default InitialValue of empty string. Leaving it selected therefore fails the
            ' Required check.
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

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClassGroup() As DropDownList
            Dim ctrl As New DropDownList()
            dopClassGroup = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClassGroup"
            ' Without AppendDataBoundItems, DataBind would clear the "-" placeholder. With it on,
            ' binding the list again without clearing Items adds every group a second time after
            ' the existing entries.
            ctrl.AppendDataBoundItems = True
            ' A change of selection posts back at once and raises
            ' dopClassGroup_SelectedIndexChanged. A DropDownList does not cause validation by
            ' default, so the empty marks and grade boxes do not block this postback.
            ctrl.AutoPostBack = True
            ' Whatever is bound to this list must expose Description, used as the shown text, and
            ' GroupID, used as the value. If either column is missing, DataBind throws.
            ctrl.DataTextField = "Description"
            ctrl.DataValueField = "GroupID"
            ctrl.Width = New Unit(135.0R, UnitType.Pixel)
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf dopClassGroup_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator6() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator6 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator6"
            ' ControlToValidate is looked up by ID string within the same naming container.
            ' Renaming dopClassGroup, or any validated box below, means updating the matching
            ' string, or validation throws at runtime.
            ctrl.ControlToValidate = "dopClassGroup"
            ctrl.ErrorMessage = "Required"
            ' Matching btnSave's ValidationGroup is what makes a Save click run this check.
            ' Validators outside the group "Validator" would be skipped on Save.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The "*" child literal becomes the validator's visible text beside the field.
            ' ErrorMessage ("Required") is the text a validation summary would list.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblFrom() As Label
            Dim ctrl As New Label()
            lblFrom = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblFrom"
            ctrl.Text = "From"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMarksFrom() As TextBox
            Dim ctrl As New TextBox()
            txtMarksFrom = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMarksFrom"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator2() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator2"
            ctrl.ControlToValidate = "txtMarksFrom"
            ctrl.ErrorMessage = "Value not allowed"
            ' Both bounds are inclusive and compared as Double. "100" and "99.5" pass, while
            ' "100.5" and "abc" fail. An empty box passes a RangeValidator, which is why
            ' RequiredFieldValidator2 is attached as well.
            ctrl.MaximumValue = "100"
            ctrl.MinimumValue = "0"
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' Pairs with RangeValidator2. This one rejects an empty box, and the range check
            ' handles every non-empty value.
            ctrl.ControlToValidate = "txtMarksFrom"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTo() As Label
            Dim ctrl As New Label()
            lblTo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblTo"
            ctrl.Text = "To"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMarksTo() As TextBox
            Dim ctrl As New TextBox()
            txtMarksTo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMarksTo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator3() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator3"
            ctrl.ControlToValidate = "txtMarksTo"
            ctrl.ErrorMessage = "Value not allowed"
            ctrl.MaximumValue = "100"
            ctrl.MinimumValue = "0"
            ' txtMarksTo gets the same 0 to 100 Double range as txtMarksFrom. Each box is checked
            ' on its own, and none of these validators compares From with To.
            ctrl.Type = ValidationDataType.Double
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator3() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator3"
            ctrl.ControlToValidate = "txtMarksTo"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblGrade() As Label
            Dim ctrl As New Label()
            lblGrade = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblGrade"
            ctrl.Text = "Grade"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtGrade() As TextBox
            Dim ctrl As New TextBox()
            txtGrade = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtGrade"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator1"
            ctrl.ControlToValidate = "txtGrade"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblPoints() As Label
            Dim ctrl As New Label()
            lblPoints = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPoints"
            ctrl.Text = "Grade Point"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPoints() As TextBox
            Dim ctrl As New TextBox()
            txtPoints = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPoints"
            ' The box starts at "0", so RequiredFieldValidator4 passes on a new entry unless the
            ' user clears it.
            ctrl.Text = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRangeValidator1() As RangeValidator
            Dim ctrl As New RangeValidator()
            RangeValidator1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RangeValidator1"
            ctrl.ControlToValidate = "txtPoints"
            ctrl.ErrorMessage = "Value not alloed"
            ctrl.MaximumValue = "1000"
            ctrl.MinimumValue = "0"
            ' Integer type means the text must parse as a whole number between 0 and 1000. "1000"
            ' passes, but "2.5" and "1001" fail, and an empty box is left to
            ' RequiredFieldValidator4.
            ctrl.Type = ValidationDataType.Integer
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ctrl.ControlToValidate = "txtPoints"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblRemark() As Label
            Dim ctrl As New Label()
            lblRemark = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblRemark"
            ctrl.Text = "Remark"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRemark() As TextBox
            Dim ctrl As New TextBox()
            txtRemark = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRemark"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator5() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator5"
            ctrl.ControlToValidate = "txtRemark"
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
            ' On a Save click, the validators in group "Validator" run in the browser and stop the
            ' postback if any fails. On the server, the same group is validated before
            ' btnSave_Click runs, and Page.IsValid holds the result.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' Two static strings and one bound string render as static 0, bound 0, static 1. The
            ' single bound slot is the class category text.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control7
            Return ctrl
        End Function

        Public Sub __DataBind__control7(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads ClassGroupID from the data item of the row being bound and passes it
            ' through FieldNames.classGroup. The result is written with the current culture, and a
            ' Nothing result becomes an empty string.
            literal.SetDataBoundString(0, System.Convert.ToString(Global.VelveRia.Classes.Utilities.FieldNames.classGroup(Eval("ClassGroupID")), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method makes the template one-way: it only displays
            ' values and reads nothing back. The template runs once per data row, so each row gets
            ' its own literal.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "Class Category"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            ' With three static and two bound strings, the output is static 0, MarksFrom, " - ",
            ' MarksTo, static 2. For example, MarksFrom 40 and MarksTo 59 render as "40 - 59".
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, " - ")
            ctrl.SetStaticString(2, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control10
            Return ctrl
        End Function

        Public Sub __DataBind__control10(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Convert.ToString with CurrentCulture formats numbers by the request culture. A
            ' MarksFrom of 59.5 shows as "59,5" under a culture that uses a comma as its decimal
            ' separator.
            literal.SetDataBoundString(0, System.Convert.ToString(Eval("MarksFrom"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, System.Convert.ToString(Eval("MarksTo"), CultureInfo.CurrentCulture))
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
            field.HeaderText = "Marks"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            ' BoundField HTML-encodes its value by default. A Grade stored as "<A>" therefore
            ' shows as literal text and is not treated as markup.
            field.DataField = "Grade"
            field.HeaderText = "Grade"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "Points"
            field.HeaderText = "Grade Point"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            field.DataField = "Remark"
            field.HeaderText = "Remark"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ' The three static pieces wrap the two bound values into a relative link back to this
            ' page. For a row with SchoolID 3 and GradeID 17, the link is
            ' GradingSys.aspx?sID=3&ID=17.
            ctrl.SetStaticString(0, vbCrLf & "                <a href=""GradingSys.aspx?sID=")
            ctrl.SetStaticString(1, "&ID=")
            ctrl.SetStaticString(2, """>" & vbCrLf & "                <img src=""/velveRia/images/pencil-icon.gif"" alt=""Edit"" />" & vbCrLf & "                </a>" & vbCrLf & "              ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control16
            Return ctrl
        End Function

        Public Sub __DataBind__control16(sender As Object, e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' The bound slots are filled in the order they appear in the link: slot 0 after "sID="
            ' gets SchoolID, and slot 1 after "&ID=" gets GradeID.
            literal.SetDataBoundString(0, System.Convert.ToString(Eval("SchoolID"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, System.Convert.ToString(Eval("GradeID"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(__ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control16()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "Edit"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Each row's template creates its own copy of this button, and the row's naming
            ' container keeps the copies' client IDs unique. That is why no page field is assigned
            ' here.
            ctrl.ID = "lbtnDelete"
            ' If the user dismisses the browser's confirm dialog, it returns false and the
            ' postback is cancelled, so the row is kept. Only a confirmed click posts back.
            ctrl.OnClientClick = "return confirm('Sure you want to delete this?')"
            ' GridView treats the command name "Delete" specially: it raises RowDeleting, handled
            ' by grd_Delete, with the index of the clicked row.
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     <img src=""/velveRia/images/delete-icon.gif"" alt=""Delete"" />" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control19()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18), Nothing)
            field.HeaderText = "Delete"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(__ctrl As DataControlFieldCollection)
            Dim classCategoryField As TemplateField = __BuildControl__control5()
            __ctrl.Add(classCategoryField)
            Dim marksField As TemplateField = __BuildControl__control8()
            __ctrl.Add(marksField)
            Dim gradeField As BoundField = __BuildControl__control11()
            __ctrl.Add(gradeField)
            Dim pointsField As BoundField = __BuildControl__control12()
            __ctrl.Add(pointsField)
            Dim remarkField As BoundField = __BuildControl__control13()
            __ctrl.Add(remarkField)
            Dim editField As TemplateField = __BuildControl__control14()
            __ctrl.Add(editField)
            Dim deleteField As TemplateField = __BuildControl__control17()
            __ctrl.Add(deleteField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ' With automatic columns off, only the seven fields built above appear, whatever extra
            ' columns the bound data carries.
            ctrl.AutoGenerateColumns = False
            ' GridView keeps each row's GradeID in DataKeys across postbacks. A delete handler can
            ' therefore read grd.DataKeys(e.RowIndex) even though no column shows GradeID.
            Dim keyNames(0) As String
            keyNames(0) = "GradeID"
            ctrl.DataKeyNames = keyNames
            __BuildControl__control4(ctrl.Columns)
            AddHandler ctrl.RowDeleting, AddressOf grd_Delete
            ' RowCreated fires for every row, header and footer included. It fires both when
            ' binding and when rows are rebuilt from view state on a postback, so grd_OnRow must
            ' allow for rows without a data item.
            AddHandler ctrl.RowCreated, AddressOf grd_OnRow
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The main content is one table: a header with the title and the required-fields note,
            ' a body row per input with its validators, and a footer with the buttons. The order
            ' of the AddParsedSubObject calls is the render order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr><th colspan=""2"">"))
            Dim tableLabel As Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New LiteralControl("</th></tr>" & vbCrLf & "            <tr><td colspan=""2"">"))
            Dim informLabel As Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New LiteralControl("</td></tr>" & vbCrLf & "        </thead>" & vbCrLf & "        <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim classGroupLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(classGroupLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classGroupList As DropDownList = __BuildControldopClassGroup()
            parser.AddParsedSubObject(classGroupList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classGroupRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator6()
            parser.AddParsedSubObject(classGroupRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim fromLabel As Label = __BuildControllblFrom()
            parser.AddParsedSubObject(fromLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim marksFromBox As TextBox = __BuildControltxtMarksFrom()
            parser.AddParsedSubObject(marksFromBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim marksFromRange As RangeValidator = __BuildControlRangeValidator2()
            parser.AddParsedSubObject(marksFromRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim marksFromRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(marksFromRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim toLabel As Label = __BuildControllblTo()
            parser.AddParsedSubObject(toLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim marksToBox As TextBox = __BuildControltxtMarksTo()
            parser.AddParsedSubObject(marksToBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim marksToRange As RangeValidator = __BuildControlRangeValidator3()
            parser.AddParsedSubObject(marksToRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim marksToRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator3()
            parser.AddParsedSubObject(marksToRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim gradeLabel As Label = __BuildControllblGrade()
            parser.AddParsedSubObject(gradeLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim gradeBox As TextBox = __BuildControltxtGrade()
            parser.AddParsedSubObject(gradeBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim gradeRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(gradeRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td>"))
            Dim pointsLabel As Label = __BuildControllblPoints()
            parser.AddParsedSubObject(pointsLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim pointsBox As TextBox = __BuildControltxtPoints()
            parser.AddParsedSubObject(pointsBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim pointsRange As RangeValidator = __BuildControlRangeValidator1()
            parser.AddParsedSubObject(pointsRange)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim pointsRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(pointsRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>"))
            Dim remarkLabel As Label = __BuildControllblRemark()
            parser.AddParsedSubObject(remarkLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim remarkBox As TextBox = __BuildControltxtRemark()
            parser.AddParsedSubObject(remarkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim remarkRequired As RequiredFieldValidator = __BuildControlRequiredFieldValidator5()
            parser.AddParsedSubObject(remarkRequired)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">&nbsp;</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is plain HTML. It navigates in the browser to default.aspx in the same folder
            ' without posting back, so no validator or server event runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </tfoot>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid comes after the form table, so saved grades are listed below the entry
            ' fields.
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As myadministrator_setups_gradingsys_aspx)
            ' The framework allows MasterPageFile to change only up to PreInit. Setting it here
            ' during FrameworkInitialize is early enough.
            __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
            __ctrl.Title = "Untitled Page"
            ' InitializeCulture runs before the content templates are registered, so the page's
            ' culture settings are already in force when the controls are built and bound.
            Me.InitializeCulture()
            ' The names "headContent" and "mainContent" must match ContentPlaceHolder IDs in
            ' iAdmin.master, or the page throws at runtime. The builders run only when the master
            ' instantiates these templates, and the control fields stay Nothing until then.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters here: the base initialization runs first, then the control tree is
            ' built. After that the shared dependency list is attached for this request.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' ValidateInput turns on request validation for form, query string and cookie values,
            ' checked when they are read. A Remark such as "<b>" would raise
            ' HttpRequestValidationException when the posted value is accessed.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value for this page type, which the framework uses when checking
            ' view state. Changing it makes view state posted from an earlier render fail to
            ' match.
            Return -1601679707
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            ' Hands the whole request to the base Page pipeline, which runs the lifecycle and
            ' raises the control events wired above.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the Assessment History page's whole control tree in code and passes each request on to
' the inherited page logic. The constructor records the page's virtual path and, on the first
' construction only, the shared list of files whose changes invalidate the page.
' FrameworkInitialize then attaches the master page and fills its two content placeholders through
' the __BuildControl methods. Each builder creates one control, stores it in the matching
' inherited field so the event handlers can reach it, and wires events such as
' dopClass_SelectedIndexChanged, btnSubmit_Click, grd_NextPage and btnSave_Click. The form's
' inputs share one validation group, and below it a paged grid of students sits above a Save All
' button that starts hidden.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class served for AssesHist.aspx. IRequiresSessionState gives each request read-write
    ''' session access, and IHttpHandler lets the runtime call ProcessRequest on it directly.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_classes_asseshist_aspx
        Inherits Global.myRecords_Classes_AssesHist
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance in the application domain. It is set after the first
        ''' constructor has built the dependency list, so later instances skip that work.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Passed to SetStringResourcePointer in FrameworkInitialize. It must be in place before
        ''' CreateResourceBasedLiteralControl reads text from it while the tree is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the files this page depends on. It is built once in the constructor and
        ''' added to every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The base page's constructor must run first, because the lines after it set inherited
            ' properties such as AppRelativeVirtualPath and Server.
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myRecords/Classes/AssesHist.aspx"
            ' Only the first instance builds the dependency list. Every later instance reuses the
            ' shared __fileDependencies.
            If Not __initialized Then
                __stringResource = Nothing
                ' In VB the 3 is the upper bound, so this array holds four entries, indexes 0 to
                ' 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Classes/AssesHist.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Classes/AssesHist.aspx.cs"
                ' GetWrappedFileDependencies turns the virtual paths into the object form that
                ' AddWrappedFileDependencies expects later.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is counted in seconds, so 30000000 allows about 347 days (30000000 /
            ' 86400) before a request is cut off.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            ' Builds the headContent placeholder. It holds only static heading markup, so a single
            ' literal is enough.
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf & "        Assessment History" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            ' The control is stored in the inherited field before it is returned, so code in the
            ' base class reads this same instance.
            Me.hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnSubjectID() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            ' Same pattern as hdnClassID. A HiddenField keeps its Value across postbacks through
            ' the posted form.
            Me.hdnSubjectID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnSubjectID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            ' Same pattern as the other two hidden fields, and this one holds the term.
            Me.hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As Label = New Label()
            Me.lblError = ctrl
            ' The theme skin is applied before any property is set, so values set here override
            ' the skin's values.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' View state is off for this label, so any text it shows is lost on the next postback
            ' unless it is set again during that request.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As Panel = New Panel()
            Me.pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' With Visible False, neither the panel nor lblError inside it renders until Visible
            ' is set to True.
            ctrl.Visible = False
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            ' The markup is split around the label: this literal opens the message list and the
            ' one after the label closes it. Changing one side means changing the other to match.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As Label = New Label()
            Me.Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder entry for the class list. Its empty Value matches the
        ''' RequiredFieldValidator's default InitialValue, so leaving "-" selected fails validation.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            items.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' AppendDataBoundItems keeps the "-" placeholder when data is bound. Each DataBind
            ' call appends again, so binding twice without clearing Items repeats every class.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            ' AutoPostBack posts the form as soon as the selection changes, and the postback runs
            ' dopClass_SelectedIndexChanged.
            ctrl.AutoPostBack = True
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            Me.RequiredFieldValidator2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate takes the list's ID, not a reference. The ID must stay "dopClass",
            ' because the validator resolves it within the same naming container.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' Only a control in the "Validator" group, which is btnSubmit, triggers this check. A
            ' postback from the class list does not.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As Label = New Label()
            Me.Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Subject:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Placeholder for the subject list, kept by the same empty-value rule as the class
        ''' placeholder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            items.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopSubject() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.dopSubject = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSubject"
            ' The subject list has no AutoPostBack. Its selection reaches the server only with the
            ' next postback from another control.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "SubjectName"
            ctrl.DataValueField = "SubjectID"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            Me.RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ' Checks the subject list in the same "Validator" group, so Submit requires both a
            ' class and a subject.
            ctrl.ControlToValidate = "dopSubject"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.drpCurrentAcademicYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentAcademicYear"
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ' This list has no AppendDataBoundItems, so binding replaces its items. Changing the
            ' year posts back to drpCurrentAcademicYear_SelectedIndexChanged.
            ctrl.AutoPostBack = True
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.drpCurrentAcademicYear_SelectedIndexChanged
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.drpCurrentTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentTerm"
            ' The term list has no placeholder and no validator. Once bound, it always has some
            ' item selected whenever it holds items.
            ctrl.DataTextField = "TermName"
            ctrl.DataValueField = "TermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As Button
            Dim ctrl As Button = New Button()
            Me.btnSubmit = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSubmit"
            ctrl.Text = "Submit"
            ctrl.CssClass = "button"
            ' Sharing the "Validator" group means a click runs both required-field checks, and
            ' btnSubmit_Click sees a valid page only when class and subject are chosen.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnSubmit_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim ctrl As Panel = New Panel()
            Me.pnlClassDetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlClassDetails"
            ctrl.Visible = True
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            ' The literals that follow close a cell, rows, a table body and a table. The opening
            ' table markup and the first cell come from this text, which is read from the page's
            ' string resource instead of being written inline.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(148449, 330, True))
            Dim classLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            ' Closes the class row and opens the subject row's first cell, mirroring the markup
            ' around the class label.
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = __BuildControldopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Academic Year:</td>" & vbCrLf & "                    <td>" & vbCrLf & "                    "))
            Dim yearList As DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Term:</td>" & vbCrLf & "                    <td>" & vbCrLf & "                    "))
            Dim termList As DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr> " & vbCrLf & "            </tbody>         " & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim submitButton As Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            ' The Cancel button is plain HTML. It moves the browser to AssessmentMain.aspx without
            ' a postback, so no validation or server handler runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='AssessmentMain.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As DataBoundLiteralControl
            ' Two static strings and one bound slot render as static 0, bound 0, static 1. Here
            ' that gives the row number followed by a period.
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                   ")
            ctrl.SetStaticString(1, "." & vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control9
            Return ctrl
        End Function

        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' Inside a GridView template the BindingContainer is the GridViewRow, which implements
            ' IDataItemContainer and supplies the row's index.
            Dim container As IDataItemContainer = CType(CObj(target.BindingContainer), IDataItemContainer)
            ' DataItemIndex counts across the whole data source, not within the page. With
            ' PageSize 30, the first row of page 2 shows 31.
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, CType(System.Globalization.CultureInfo.CurrentCulture, System.IFormatProvider)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control9()
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal style As TableItemStyle)
            ' Runs after the Center assignment on the same ItemStyle, so the number column ends up
            ' left-aligned.
            style.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' The template builder calls __BuildControl__control8 once for each row, so every row
            ' gets its own numbered literal.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            __BuildControl__control10(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As BoundField = New BoundField()
            ' Reads StudentID from each bound item. A data source without that column makes
            ' binding fail.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control14
            Return ctrl
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(target.BindingContainer), IDataItemContainer)
            ' The name comes from VelveRia.Classes.Utilities.FieldNames.StudentName, called once
            ' per row with the row's StudentID. The bound data needs no name column.
            target.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.StudentName(Me.Eval("StudentID")), CType(System.Globalization.CultureInfo.CurrentCulture, System.IFormatProvider)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control14()
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
            field.HeaderText = "Student Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control17
            Return ctrl
        End Function

        Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(CObj(target.BindingContainer), IDataItemContainer)
            ' Me.Eval reads TotalMarks from the row currently being bound. Convert.ToString turns
            ' DBNull or Nothing into an empty string and formats numbers in the request's culture.
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("TotalMarks"), CType(System.Globalization.CultureInfo.CurrentCulture, System.IFormatProvider)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control17()
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
            field.HeaderText = "Total Marks"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As BoundField
            Dim field As BoundField = New BoundField()
            ' Grade and Remarks below are shown as bound text, so both names must exist as columns
            ' or properties in the bound data.
            field.DataField = "Grade"
            field.HeaderText = "Student Grade"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "Remarks"
            field.HeaderText = "Remarks"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Every row gets a checkbox with this same ID. The GridViewRow acts as the naming
            ' container, so the ID is unique within each row and can be found per row by the name
            ' chkSelect.
            ctrl.ID = "chkSelect"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim selectBox As CheckBox = __BuildControl__control22()
            parser.AddParsedSubObject(selectBox)
            parser.AddParsedSubObject(New LiteralControl("                    " & vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal style As TableItemStyle)
            ' Applied after the field already set Center, so the alignment of the select column
            ' stays centered.
            style.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21), Nothing)
            field.HeaderText = "Select"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            __BuildControl__control23(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal columns As DataControlFieldCollection)
            Dim numberField As TemplateField = __BuildControl__control7()
            columns.Add(numberField)
            Dim idField As BoundField = __BuildControl__control11()
            columns.Add(idField)
            Dim nameField As TemplateField = __BuildControl__control12()
            columns.Add(nameField)
            Dim marksField As TemplateField = __BuildControl__control15()
            columns.Add(marksField)
            Dim gradeField As BoundField = __BuildControl__control18()
            columns.Add(gradeField)
            Dim remarksField As BoundField = __BuildControl__control19()
            columns.Add(remarksField)
            Dim selectField As TemplateField = __BuildControl__control20()
            columns.Add(selectField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdClasslist() As GridView
            Dim ctrl As GridView = New GridView()
            Me.grdClasslist = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdClasslist"
            ctrl.AllowPaging = True
            ' Only the seven columns listed in __BuildControl__control6 are shown. Other fields in
            ' the bound data are ignored.
            ctrl.AutoGenerateColumns = False
            Dim grid As GridView = ctrl
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' Each row's StudentID is kept in the grid's DataKeys and saved in view state, so it
            ' can be read on postback without binding again.
            grid.DataKeyNames = keyNames
            ' With 30 rows per page, 95 students fill four pages, and the last page holds 5 rows.
            ctrl.PageSize = 30
            __BuildControl__control6(ctrl.Columns)
            ' Clicks on the pager raise PageIndexChanging, which is handled by grd_NextPage.
            AddHandler ctrl.PageIndexChanging, AddressOf Me.grd_NextPage
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As Button = New Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.Text = "Save All"
            ctrl.CssClass = "button"
            ' Starts hidden, so the button neither renders nor can post back until its Visible is
            ' set to True.
            ctrl.Visible = False
            ' When the user cancels, the confirm dialog returns false, which stops the postback,
            ' so btnSave_Click runs only after the user agrees.
            ctrl.OnClientClick = "return confirm('This action cannot be undone? Continue?')"
            ' btnSave has no ValidationGroup, so the "Validator" checks on the class and subject
            ' lists do not block it.
            AddHandler ctrl.Click, AddressOf Me.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            ' Builds mainContent. The order of the adds below is the order in which the controls
            ' render.
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' The three hidden fields come first and sit outside both panels, so they render and
            ' post their values whether or not the panels are visible.
            Dim classField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim subjectField As HiddenField = __BuildControlhdnSubjectID()
            parser.AddParsedSubObject(subjectField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim termField As HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim detailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            ' The grid sits outside pnlClassDetails, so hiding that panel leaves the grid visible.
            Dim classGrid As GridView = __BuildControlgrdClasslist()
            parser.AddParsedSubObject(classGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>" & vbCrLf & "        <center>" & vbCrLf & "            "))
            Dim saveButton As Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </center>" & vbCrLf & "    </p>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As myrecords_classes_asseshist_aspx)
            ' Scroll position is kept across postbacks, which matters here because the class and
            ' year lists post back as soon as they change.
            page.MaintainScrollPositionOnPostBack = True
            ' The master page must be set here, during FrameworkInitialize, because the framework
            ' does not accept changes to the master page later in the page's life cycle.
            page.MasterPageFile = "~/myRecords/iRecord.master"
            page.Title = "Untitled Page"
            Me.InitializeCulture()
            ' These keys must match ContentPlaceHolder IDs in iRecord.master. A key with no
            ' matching placeholder causes an error when the master page is applied.
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = CType(page, IParserAccessor)
            ' A page that uses a master page may have only whitespace outside its content
            ' templates, so these literals carry line breaks only.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource pointer is set before the tree is built, because the class
            ' details panel reads its opening markup from that resource.
            Me.SetStringResourcePointer(__stringResource, 0)
            ' Builds and wires every control during FrameworkInitialize, before Init, so the
            ' controls exist before view state and posted data are applied to them.
            __BuildControlTree(Me)
            ' Adds the shared dependencies to this instance, so an edit to any of the four listed
            ' files marks the page as out of date.
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for the form, query string and cookies. The checks run
            ' when those collections are first read.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value for this page type. The page framework uses it when checking that
            ' posted view state belongs to this page, so changing it makes view state already held
            ' by browsers fail to load.
            Return -268042392
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base page, which runs the full life cycle:
            ' FrameworkInitialize, the events, the inherited handlers, and rendering.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

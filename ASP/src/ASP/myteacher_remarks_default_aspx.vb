' Builds the control tree for the students' remarks page at ~/myTeacher/Remarks/Default.aspx.
' headContent gets a static heading. mainContent gets a hidden term field, a panel of filter
' drop-downs (academic year, term, class, remark type) with required-field validators and
' Submit/Cancel buttons, then a paged grid of students. The year, term and class lists post back
' as soon as they change and run handlers in the base class; Submit first checks the "Validator"
' group. Each grid row is filled by template data-binding handlers that evaluate the row's
' StudentID and ClassName and read dopRemark, hdnTermID and dopClass, so those controls must hold
' the wanted values before the grid is bound or rendered. Each row ends in a Change link to
' chRemark.aspx carrying student, remark, term and class in the query string.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_remarks_default_aspx
        Inherits myTeacher_Remarks_Default
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared one-time flag: only the first constructed instance builds the dependency list
        ''' below.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Remarks/Default.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' Upper bound 3 gives four slots for the page, the master, and their two code
                ' files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Remarks/Default.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Remarks/Default.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds and is assigned on every construction.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            ' Static markup only; nothing in headContent is bound or reachable from code.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf & "        Students' Remarks" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim field As HiddenField = New HiddenField()
            ' The term id held here is read by the Remark column's binding handler and by the
            ' Change link's render method, so code must set its Value before binding and
            ' rendering.
            hdnTermID = field
            field.TemplateControl = Me
            field.ID = "hdnTermID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim list As DropDownList = New DropDownList()
            drpCurrentAcademicYear = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentAcademicYear"
            list.DataTextField = "AcademicYear"
            list.DataValueField = "YearID"
            ' Choosing a year submits the form at once and raises SelectedIndexChanged, running
            ' drpCurrentAcademicYear_SelectedIndexChanged; a drop-down does not cause validation
            ' by default, so the "Validator" group is not checked.
            list.AutoPostBack = True
            AddHandler list.SelectedIndexChanged, AddressOf drpCurrentAcademicYear_SelectedIndexChanged
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim list As DropDownList = New DropDownList()
            drpCurrentTerm = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentTerm"
            list.DataTextField = "TermName"
            list.DataValueField = "TermID"
            list.AutoPostBack = True
            ' The handler name, drpTerm_SelectedIndexChanged, differs from the control ID; it is
            ' resolved from the base class by the name given here.
            AddHandler list.SelectedIndexChanged, AddressOf drpTerm_SelectedIndexChanged
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim lbl As Label = New Label()
            Label2 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            lbl.Text = "Class:"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As ListItem = New ListItem()
            ' Empty Value is what makes RequiredFieldValidator2 fail while "-" is selected, since
            ' the validator's default initial value is the empty string.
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
        Private Function __BuildControldopClass() As DropDownList
            Dim list As DropDownList = New DropDownList()
            dopClass = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopClass"
            ' Keeps the static "-" item when code binds class rows; without it, binding would
            ' clear the list and drop the placeholder. Bound items follow it, e.g. "-", then each
            ' ClassName with its ClassID as value.
            list.AppendDataBoundItems = True
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            list.Width = New Unit(150.0R, UnitType.Pixel)
            list.AutoPostBack = True
            ' The placeholder item is added while the list is built, before any binding can run.
            __BuildControl__control2(list.Items)
            AddHandler list.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' Refers to the class list by its ID, which must stay "dopClass" and sit in the same
            ' naming container as this validator.
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Required"
            ' Shared with RequiredFieldValidator1 and btnSubmit, so only Submit triggers these two
            ' checks; the auto-postback lists do not.
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(validator, IParserAccessor)
            ' The "*" child is the text shown next to the list when invalid, while ErrorMessage
            ' "Required" is what a validation summary would show.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim lbl As Label = New Label()
            Label1 = lbl
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label1"
            lbl.Text = "Remark Type:"
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopRemark() As DropDownList
            Dim list As DropDownList = New DropDownList()
            dopRemark = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopRemark"
            ' Unlike dopClass, there is no placeholder item, so RequiredFieldValidator1 only fails
            ' when the selected value is empty, e.g. when nothing has been bound.
            list.DataTextField = "RemarkName"
            list.DataValueField = "RemarkID"
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim validator As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator1 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator1"
            validator.ControlToValidate = "dopRemark"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = CType(validator, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSubmit() As Button
            Dim btn As Button = New Button()
            btnSubmit = btn
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSubmit"
            btn.Text = "Submit"
            btn.CssClass = "button"
            ' Matching group name: clicking Submit validates only dopClass and dopRemark before
            ' btnSubmit_Click runs.
            btn.ValidationGroup = "Validator"
            AddHandler btn.Click, AddressOf btnSubmit_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim pnl As Panel = New Panel()
            pnlClassDetails = pnl
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "pnlClassDetails"
            ' Visible is set explicitly, so base-class code can hide the whole filter block by
            ' setting it to False.
            pnl.Visible = True
            Dim parser As IParserAccessor = CType(pnl, IParserAccessor)
            ' Markup is read from the page's string resource by offset and length; because later
            ' literals close cells, rows, the tbody and the table, this block opens them and the
            ' first cell before the year list.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(100838, 383, True))
            Dim yearList As DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>Term:</td>" & vbCrLf & "                    <td>" & vbCrLf & "                    "))
            Dim termList As DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim remarkLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(remarkLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim remarkList As DropDownList = __BuildControldopRemark()
            parser.AddParsedSubObject(remarkList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim remarkValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator1()
            parser.AddParsedSubObject(remarkValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tbody>         " & vbCrLf & "            <tfoot>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim submitButton As Button = __BuildControlbtnSubmit()
            parser.AddParsedSubObject(submitButton)
            ' Plain HTML Cancel that navigates to Default.aspx one folder up without posting back,
            ' so neither validation nor btnSubmit_Click runs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='../Default.aspx'"" class=""button"" />" & vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "            </tfoot>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return pnl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            ' Two static strings and one bound slot render as static 0, bound 0, static 1, giving
            ' the row number followed by a dot.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, "." & vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control7
            Return literal
        End Function

        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The binding container is the grid row, which supplies the data item index.
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts across pages, so with PageSize 30 the third row of the second
            ' page has index 32 and shows "33.".
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control7()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' The GridView instantiates this template once per data row; Nothing as the extractor
            ' means no two-way values are read back.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
            field.HeaderText = "No"
            field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
            ' Called after the Center assignment above, so the item cells end up left-aligned; the
            ' later setting wins.
            __BuildControl__control8(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As BoundField = New BoundField()
            ' Shown as plain text from the StudentID column; BoundField HTML-encodes values by
            ' default.
            field.DataField = "StudentID"
            field.HeaderText = "Student ID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control12
            Return literal
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Eval reads StudentID from the row currently being bound; the value goes to
            ' FieldNames.StudentName and its result is shown, formatted with the current culture.
            literal.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.FieldNames.StudentName(MyBase.Eval("StudentID")), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control12()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
            field.HeaderText = "Student Name"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control15
            Return literal
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Requires the bound data to expose a ClassName column alongside StudentID.
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ClassName"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control15()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
            field.HeaderText = "Class"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                    ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control18
            Return literal
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' dopRemark.SelectedValue and hdnTermID.Value are read when the row binds, so if the
            ' grid is bound before they change, rows keep showing results for the earlier
            ' selection.
            literal.SetDataBoundString(0, System.Convert.ToString(VelveRia.Classes.Utilities.RemarkUtil.StudentRemark(MyBase.Eval("StudentID"), dopRemark.SelectedValue, hdnTermID.Value), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control18()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17), Nothing)
            field.HeaderText = "Remark"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            ' The literal renders `<a href="chRemark.aspx?SID=`, then the bound StudentID, then
            ' `&Re=`; the rest of the link is written by __Render__control20.
            literal.SetStaticString(0, vbCrLf & "                    <a href=""chRemark.aspx?SID=")
            literal.SetStaticString(1, "&Re=")
            AddHandler literal.DataBinding, AddressOf __DataBind__control21
            Return literal
        End Function

        Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Fills the only bound slot with the row's StudentID, between the two static strings.
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("StudentID"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control21()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(literal)
            ' With a render delegate, the container's children are not rendered on their own; the
            ' literal appears only because the delegate renders Controls(0) itself.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control20))
        End Sub

        Private Sub __Render__control20(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Index 0 is the single literal added above; it must stay first or the link start is
            ' lost.
            parameterContainer.Controls(0).RenderControl(__w)
            ' These values are read at render time, not bind time. For example, StudentID 12,
            ' remark 4, term 2 and class 7 give `chRemark.aspx?SID=12&Re=4&TeID=2&Cl=7`,
            ' attribute-encoded.
            __w.Write(HttpUtility.HtmlAttributeEncode(dopRemark.SelectedValue))
            __w.Write("&TeID=")
            __w.Write(HttpUtility.HtmlAttributeEncode(hdnTermID.Value))
            __w.Write("&Cl=")
            __w.Write(HttpUtility.HtmlAttributeEncode(dopClass.SelectedValue))
            __w.Write(""">Change</a>" & vbCrLf & "                ")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control20), Nothing)
            field.HeaderText = "Change Remark"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As DataControlFieldCollection)
            ' The add order fixes the column order: No, Student ID, Student Name, Class, Remark,
            ' Change Remark.
            Dim numberField As TemplateField = __BuildControl__control5()
            __ctrl.Add(numberField)
            Dim studentIdField As BoundField = __BuildControl__control9()
            __ctrl.Add(studentIdField)
            Dim studentNameField As TemplateField = __BuildControl__control10()
            __ctrl.Add(studentNameField)
            Dim classField As TemplateField = __BuildControl__control13()
            __ctrl.Add(classField)
            Dim remarkField As TemplateField = __BuildControl__control16()
            __ctrl.Add(remarkField)
            Dim changeField As TemplateField = __BuildControl__control19()
            __ctrl.Add(changeField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdClasslist() As GridView
            Dim grid As GridView = New GridView()
            grdClasslist = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdClasslist"
            grid.AllowPaging = True
            ' With automatic columns off, only the six columns added below appear.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "StudentID"
            ' The grid keeps each row's StudentID in its DataKeys, so code can read a row's id
            ' after a postback without rebinding.
            grid.DataKeyNames = keyNames
            ' Thirty rows per page; a pager click raises PageIndexChanging, which grd_NextPage in
            ' the base class handles.
            grid.PageSize = 30
            __BuildControl__control4(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf grd_NextPage
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim termField As HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim detailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            ' A spacer paragraph separates the filter panel from the grid.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim classGrid As GridView = __BuildControlgrdClasslist()
            parser.AddParsedSubObject(classGrid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_remarks_default_aspx)
            ' After an auto-postback from a filter list, the browser returns to the same scroll
            ' position instead of the top.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            ' Both templates are matched by name to placeholders in iTeacher.master and run when
            ' the master instantiates them.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' The tree is built after the base initialization and the string resource pointer,
            ' because the panel's literal reads from that resource.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Form, QueryString and Cookies are validated lazily, raising an exception on
            ' dangerous-looking input when first read.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed constant for this page type.
            Return 1026962275
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base page, which runs the life cycle starting with
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

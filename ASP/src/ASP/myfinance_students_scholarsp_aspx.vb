' Builds the control tree for a page where a user enters a student ID, loads that student, and
' picks a scholarship from a drop-down before saving. The constructor records the page's virtual
' path and, once per application domain, the markup, master and code files it depends on.
' FrameworkInitialize then sets the master page, registers the mainContent template, attaches
' those dependencies and turns on request validation. Each builder function creates one control,
' stores it in the matching field inherited from the base class and returns it, so a parent can
' insert it between literal HTML fragments. The Load and Save buttons call the base class's
' btnFind_Click and btnSave_Click, and the error and display panels start hidden.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myfinance_students_scholarsp_aspx
        Inherits myFinance_Students_Scholarsp
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by all instances, so only the first constructor that sees it False builds the
        ''' dependency list, and every later page reuses the result.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the wrapped list from GetWrappedFileDependencies. FrameworkInitialize hands it to
        ''' AddWrappedFileDependencies on each request.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because each new page object
            ' needs its own app-relative path.
            MyBase.AppRelativeVirtualPath = "~/myFinance/Students/Scholarsp.aspx"
            If Not __initialized Then
                ' A bound of 5 gives six slots, indexes 0 through 5, one for each path assigned
                ' below.
                Dim dependencies(5) As String
                dependencies(0) = "~/myFinance/Students/Scholarsp.aspx"
                dependencies(1) = "~/myFinance/Finance.master"
                dependencies(2) = "~/myFinance/Finance.master.cs"
                dependencies(3) = "~/myFinance/Students/Scholarsp.aspx.cs"
                ' The user control and its code file are listed because __BuildControlstdPic loads
                ' this same path, so a change to either file counts as a change to this page.
                dependencies(4) = "~/Controls/sPassTable.ascx"
                dependencies(5) = "~/Controls/sPassTable.ascx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 lets a request run about 347 days (30000000
            ' / 86400) before the server stops it.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnID() As System.Web.UI.WebControls.HiddenField
            Dim field As New System.Web.UI.WebControls.HiddenField()
            ' The field is assigned before the properties are set, so base-class code reads this
            ' same instance. No skin is applied to the hidden field.
            hdnID = field
            field.TemplateControl = Me
            field.ID = "hdnID"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            ' With view state off, text put here on one request is not restored on the next
            ' postback, so the label renders empty unless code sets it again.
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            ' Starts hidden. While Visible is False, neither this label nor the surrounding
            ' error-list markup renders, so code has to show the panel for the message to appear.
            panel.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = panel
            ' Children render in the order added, which places lblError inside the list markup
            ' between the opening and closing fragments.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As System.Web.UI.WebControls.Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllbTable() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lbTable = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lbTable"
            ' Fixed heading text that appears in the top table's header row.
            label.Text = "Student Scholarship"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblinform() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblinform = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblinform"
            ' Starts empty, so the row below the heading shows nothing until code sets a message.
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtStudentID = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtStudentID"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As System.Web.UI.WebControls.RequiredFieldValidator
            Dim validator As New System.Web.UI.WebControls.RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            ' ControlToValidate must equal the ID given in __BuildControltxtStudentID. Only
            ' btnFind shares the group Validator, so Load runs this check and Save, which has no
            ' group, does not.
            validator.ControlToValidate = "txtStudentID"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As System.Web.UI.IParserAccessor = validator
            ' The asterisk becomes the validator's text, so it is what shows beside the box.
            ' ErrorMessage "Required" goes to any summary instead.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnFind = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnFind"
            button.Text = "Load"
            button.ValidationGroup = "Validator"
            button.CssClass = "button"
            ' Postbacks from this button reach btnFind_Click only after validation for its group
            ' has run. The handler has to check Page.IsValid itself if it should stop on a blank
            ' ID.
            AddHandler button.Click, AddressOf btnFind_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPSchInfo() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            lblPSchInfo = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblPSchInfo"
            label.Text = "Information"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            txtName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtName"
            ' ReadOnly makes the TextBox ignore posted changes to its value, so its Text comes
            ' only from server code and view state.
            textBox.ReadOnly = True
            textBox.Width = New System.Web.UI.WebControls.Unit(238.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlstdPic() As Global.Controls_sPassTable
            ' The path has to match the dependency listed in the constructor. The CType fails at
            ' run time if the loaded control is not a Controls_sPassTable.
            Dim userControl As Global.Controls_sPassTable = CType(LoadControl("~/Controls/sPassTable.ascx"), Global.Controls_sPassTable)
            stdPic = userControl
            ' Ties the loaded control to this page before it is added to the panel.
            userControl.InitializeAsUserControl(Me.Page)
            userControl.ID = "stdPic"
            Return userControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "-None-"
            ' The empty value lets the selected value "" stand for "no scholarship chosen".
            item.Value = ""
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim item As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopScho() As System.Web.UI.WebControls.DropDownList
            Dim list As New System.Web.UI.WebControls.DropDownList()
            dopScho = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopScho"
            ' Each bound row must have a Name column for the text and a ScholarshipID column for
            ' the value, or DataBind throws.
            list.DataTextField = "Name"
            list.DataValueField = "ScholarshipID"
            ' With this True, DataBind adds rows after the existing -None- item rather than
            ' clearing the list. Binding three rows gives four items, with -None- at index 0.
            list.AppendDataBoundItems = True
            ' Adds the static item before any binding, which keeps it first.
            __BuildControl__control2(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            btnSave = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.Text = "Save"
            button.CssClass = "button"
            ' With no ValidationGroup, Save does not trigger the Student ID required check.
            AddHandler button.Click, AddressOf btnSave_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlDisplay() As System.Web.UI.WebControls.Panel
            Dim panel As New System.Web.UI.WebControls.Panel()
            pnlDisplay = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlDisplay"
            ' Hidden at first. Its contents (name, picture, scholarship list and Save) render only
            ' after code sets Visible to True, typically after a student is loaded.
            panel.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = panel
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist""> " & vbCrLf & "        <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <th colspan=""3"">" & vbCrLf & "                    "))
            Dim infoLabel As System.Web.UI.WebControls.Label = __BuildControllblPSchInfo()
            parser.AddParsedSubObject(infoLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </th>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>          " & vbCrLf & "        <tbody>                " & vbCrLf & "            <tr>" & vbCrLf & "                <td>Student Name</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    <td rowspan=""3"">" & vbCrLf & vbTab & "                    "))
            ' The picture sits in a cell with rowspan 3 beside the name and scholarship rows.
            Dim picture As Global.Controls_sPassTable = __BuildControlstdPic()
            parser.AddParsedSubObject(picture)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "                </td>" & vbCrLf & "             </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td> Scholarship</td>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim scholarshipList As System.Web.UI.WebControls.DropDownList = __BuildControldopScho()
            parser.AddParsedSubObject(scholarshipList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "             </tr>" & vbCrLf & "             </tbody>" & vbCrLf & "        <tfoot>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The Back control is plain HTML, so it navigates in the browser to Default.aspx in
            ' the current folder without a postback.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "          </tfoot>" & vbCrLf & "     </table>" & vbCrLf & "  "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The relative path climbs two folders from ~/myFinance/Students/, so it resolves to
            ' ~/Scripts/Scripts.js. If the page moves, this path has to change.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
            Dim hiddenId As System.Web.UI.WebControls.HiddenField = __BuildControlhdnID()
            parser.AddParsedSubObject(hiddenId)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            Dim errorPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr><th colspan=""2"">"))
            Dim tableLabel As System.Web.UI.WebControls.Label = __BuildControllbTable()
            parser.AddParsedSubObject(tableLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</th>" & vbCrLf & "                    </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        "))
            Dim informLabel As System.Web.UI.WebControls.Label = __BuildControllblinform()
            parser.AddParsedSubObject(informLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "                    </tr>" & vbCrLf & "            </thead>" & vbCrLf & "                <tr>" & vbCrLf & "<td>Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIdBox As System.Web.UI.WebControls.TextBox = __BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIdBox)
            ' Added right after the text box so the asterisk renders next to it.
            Dim validator As System.Web.UI.WebControls.RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(validator)
            ' The link runs popSecondaryLarge in the browser, so a loaded script must define it.
            ' The absolute /velveRia/ path works only when the site is served under that path.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')"">" & vbCrLf & "    Search</a>" & vbCrLf))
            Dim findButton As System.Web.UI.WebControls.Button = __BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>    " & vbCrLf & "<tr><td colspan=""2""></td></tr>" & vbCrLf & "</table>" & vbCrLf & " "))
            Dim displayPanel As System.Web.UI.WebControls.Panel = __BuildControlpnlDisplay()
            parser.AddParsedSubObject(displayPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myfinance_students_scholarsp_aspx)
            ' Set while the tree is being built, before PreInit, so code in PreInit can still
            ' replace the master.
            __ctrl.MasterPageFile = "~/myFinance/Finance.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is set up before the content template is registered and any control is
            ' created.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in Finance.master. Otherwise the
            ' page fails when the master applies its templates.
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only whitespace is added straight to the page, because with a master page all
            ' visible markup has to come through content templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base runs first, then the tree is built, so the fields are set before
            ' dependencies are attached and the lifecycle continues.
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of form, query-string or cookie values
            ' throw HttpRequestValidationException if they contain markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant the framework uses to identify this page type. It is the
            ' same on every call.
            Return -1246492678
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base handler, which runs the full page lifecycle, including
            ' the Load and Save click handlers.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the Download Class List with Assessment Template page inside the iTeacher master. A
' details panel holds four drop-down lists for class, subject, academic year and term, two
' required-field validators, a Download button and a client-side Cancel button. Two hidden fields
' and a hidden error panel sit above it. Each control comes from its own builder, which stores it
' in the base-class field of that name; the panel builder calls them in render order between
' literal table markup. Changing class or year posts back at once, while Download validates class
' and subject.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_downloadasstemplate_aspx
        Inherits Global.myTeacher_Classes_DownloadAssTemplate

        ''' <summary>
        ''' Shared across all instances, so the dependency list is wrapped once per application
        ''' domain and then reused.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/DownloadAssTemplate.aspx"
            ' First instance only. The list covers this page, the iTeacher master and their code
            ' files, so a change to any of them makes the framework rebuild the page.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myTeacher/Classes/DownloadAssTemplate.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.cs"
                dependencies(3) = "~/myTeacher/Classes/DownloadAssTemplate.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set anew on each construction; ScriptTimeout is measured in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim field As New HiddenField()
            hdnStudentID = field
            field.TemplateControl = Me
            field.ID = "hdnStudentID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim field As New HiddenField()
            hdnClassID = field
            field.TemplateControl = Me
            field.ID = "hdnClassID"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim label As New Label()
            lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            label.EnableViewState = False
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim panel As New Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim label As New Label()
            Label2 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label2"
            label.Text = "Class:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control3()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim list As New DropDownList()
            dopClass = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopClass"
            list.AppendDataBoundItems = True
            list.DataTextField = "ClassName"
            list.DataValueField = "ClassID"
            list.Width = New Unit(150.0, UnitType.Pixel)
            ' Each change of class submits the form at once and raises
            ' dopClass_SelectedIndexChanged. A drop-down's CausesValidation is off by default, so
            ' this postback checks no validator group.
            list.AutoPostBack = True
            __BuildControl__control2(list.Items)
            AddHandler list.SelectedIndexChanged, AddressOf dopClass_SelectedIndexChanged
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator2 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            validator.ControlToValidate = "dopClass"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim label As New Label()
            Label1 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label1"
            label.Text = "Subject:"
            Return label
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(items As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            items.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopSubject() As DropDownList
            Dim list As New DropDownList()
            dopSubject = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopSubject"
            list.AppendDataBoundItems = True
            list.DataTextField = "SubjectName"
            list.DataValueField = "SubjectID"
            list.Width = New Unit(200.0, UnitType.Pixel)
            __BuildControl__control4(list.Items)
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            RequiredFieldValidator4 = validator
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator4"
            ' Same rule as the class validator, applied to dopSubject. With both validators in the
            ' Validator group, Download needs a real class and a real subject.
            validator.ControlToValidate = "dopSubject"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim list As New DropDownList()
            drpCurrentAcademicYear = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentAcademicYear"
            list.DataTextField = "AcademicYear"
            list.DataValueField = "YearID"
            list.AutoPostBack = True
            AddHandler list.SelectedIndexChanged, AddressOf drpCurrentAcademicYear_SelectedIndexChanged
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim list As New DropDownList()
            drpCurrentTerm = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "drpCurrentTerm"
            list.DataTextField = "TermName"
            list.DataValueField = "TermID"
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim button As New Button()
            btnContinue = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.Text = "Download"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            AddHandler button.Click, AddressOf btnContinue_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim panel As New Panel()
            pnlClassDetails = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlClassDetails"
            panel.Visible = True
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table>               " & vbCrLf & vbCrLf & "  <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classList As DropDownList = __BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim classValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectList As DropDownList = __BuildControldopSubject()
            parser.AddParsedSubObject(subjectList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim subjectValidator As RequiredFieldValidator = __BuildControlRequiredFieldValidator4()
            parser.AddParsedSubObject(subjectValidator)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>                      " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim yearList As DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim termList As DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr> " & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim continueButton As Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Cancel is plain HTML that navigates to AutoMain.aspx in the browser, skipping both
            ' validation and the server.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='AutoMain.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Download Class List with Assessment Template" & vbCrLf & "</div>" & vbCrLf))
            Dim studentField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim detailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ctrl As myteacher_classes_downloadasstemplate_aspx)
            ctrl.MaintainScrollPositionOnPostBack = True
            ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The template builder defers calling __BuildControlContent1 until the master page
            ' instantiates its mainContent placeholder.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1947455603
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class

End Namespace

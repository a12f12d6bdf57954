' Builds the Student Class Details page inside the iTeacher master. It is a table where a student
' ID is typed into a text box and a Display button posts back. Below that sit empty labels beside
' the captions Student Name, Dormitory, Scholarship, Current Class, Current Academic Year and
' Current Term. Each control comes from its own builder, which creates it, stores it in the
' matching field of the code-behind base class, applies the theme skin and sets its ID. The
' mainContent builder calls these builders in order between literal HTML, so call order equals
' render order. The ID box and the button share a validation group, so an empty ID fails
' validation.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myteacher_classes_classdetails_aspx
        Inherits Global.myTeacher_Classes_ClassDetails
        Implements System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myTeacher/Classes/ClassDetails.aspx"
            ' Only the first instance builds this list. It names the page, the iTeacher master and
            ' both code files, so a change to any of them makes the framework rebuild the page.
            If Not __initialized Then
                __stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myTeacher/Classes/ClassDetails.aspx"
                dependencies(1) = "~/myTeacher/iTeacher.master"
                dependencies(2) = "~/myTeacher/iTeacher.master.vb"
                dependencies(3) = "~/myTeacher/Classes/ClassDetails.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction, outside the one-time block; ScriptTimeout is in seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim label As New Label()
            Me.lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            label.EnableViewState = False
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim panel As New Panel()
            Me.pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            ' The opening and closing literals must stay balanced around the label, because the
            ' label's text renders inside the ul element they open and close.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStudentID() As TextBox
            Dim textBox As New TextBox()
            Me.txtStudentID = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtStudentID"
            textBox.Font.Bold = True
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim validator As New RequiredFieldValidator()
            Me.RequiredFieldValidator2 = validator
            validator.TemplateControl = Me
            validator.ApplyStyleSheetSkin(Me)
            validator.ID = "RequiredFieldValidator2"
            validator.ControlToValidate = "txtStudentID"
            validator.ErrorMessage = "Required"
            validator.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = validator
            ' A literal child becomes the validator's Text, so "*" shows beside the box while
            ' "Required" stays as the ErrorMessage for any validation summary.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnFind() As Button
            Dim button As New Button()
            Me.btnFind = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnFind"
            button.Text = "Display"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            button.Width = New Unit(52.0R, UnitType.Pixel)
            AddHandler button.Click, AddressOf Me.btnFind_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblName() As Label
            Dim label As New Label()
            Me.lblName = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblName"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblDorm() As Label
            Dim label As New Label()
            Me.lblDorm = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblDorm"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblScholraship() As Label
            Dim label As New Label()
            Me.lblScholraship = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblScholraship"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim label As New Label()
            Me.Label1 = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label1"
            label.Text = "Current Class:"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblClass() As Label
            Dim label As New Label()
            Me.lblClass = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblClass"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblAccYear() As Label
            Dim label As New Label()
            Me.lblAccYear = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblAccYear"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblTerm() As Label
            Dim label As New Label()
            Me.lblTerm = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblTerm"
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The browser resolves the relative script path against the page URL. From
            ' .../myTeacher/Classes/ClassDetails.aspx, ../../ climbs two folders to reach the
            ' Scripts folder beside myTeacher.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Student Class Details" & vbCrLf & "</div>" & vbCrLf))
            Dim errorPanel As Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf & "<table class=""adminlist"">" & vbCrLf & "<tr>" & vbCrLf & "<td >Student ID</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim studentIDBox As TextBox = Me.__BuildControltxtStudentID()
            parser.AddParsedSubObject(studentIDBox)
            Dim studentIDValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(studentIDValidator)
            ' The Search link calls the client function popSecondaryLarge with an absolute path to
            ' Search.aspx and lookup=Y. It is plain markup and causes no postback.
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "<a href=""javascript:popSecondaryLarge('/velveRia/myTeacher/Classes/Search.aspx?lookup=Y')"">Search</a>" & vbCrLf))
            Dim findButton As Button = Me.__BuildControlbtnFind()
            parser.AddParsedSubObject(findButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Student Name</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim nameLabel As Label = Me.__BuildControllblName()
            parser.AddParsedSubObject(nameLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Dormitory</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim dormLabel As Label = Me.__BuildControllblDorm()
            parser.AddParsedSubObject(dormLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Scholarship</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim scholarshipLabel As Label = Me.__BuildControllblScholraship()
            parser.AddParsedSubObject(scholarshipLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "                    <td>"))
            Dim classCaption As Label = Me.__BuildControlLabel1()
            parser.AddParsedSubObject(classCaption)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classLabel As Label = Me.__BuildControllblClass()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                </tr>     " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim accYearLabel As Label = Me.__BuildControllblAccYear()
            parser.AddParsedSubObject(accYearLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf & "    "))
            Dim termLabel As Label = Me.__BuildControllblTerm()
            parser.AddParsedSubObject(termLabel)
            ' The Back button is plain HTML that sets self.location to Default.aspx in the
            ' browser, so it skips validation and posts nothing to the server.
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf & "<input type=""button"" value=""Back"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td  align=""center"" colspan=""5"">" & vbCrLf & "    &nbsp;</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf & "</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myteacher_classes_classdetails_aspx)
            __ctrl.MasterPageFile = "~/myTeacher/iTeacher.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The order matters. Base setup runs first, and the string resource pointer is set
            ' before the tree is built. Request validation comes last, so later reads of posted
            ' form values are checked.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2031620491
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Builds the control tree for the Download.aspx page: a class drop-down, an academic year list, a
' term list, an exam list, a Download button, and an error panel, all inside the iRecord.master
' layout. FrameworkInitialize is the entry point: it calls __BuildControlTree, which registers two
' content templates. Those templates call the __BuildControl* methods, and each of those methods
' stores the new control in the matching inherited field, so the base class's handlers can use it.
' The string resource and the file-dependency list are shared fields that are filled once per
' application domain.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_genexams_download_aspx
        Inherits Global.myRecords_GenExams_Download
        Implements Global.System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor call, so that the resource read and the dependency wrapping
        ''' run only once and later instances reuse __stringResource and __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/GenExams/Download.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' In Visual Basic, Dim dependencies(3) sets an upper bound of 3, which gives four
                ' slots, indexed 0 to 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/GenExams/Download.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/GenExams/Download.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Runs on every construction, outside the once-only block, so every request to this
            ' page gets the same script timeout, measured in seconds.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Assigned before returning, so base-class code can read and write hdnClassID.Value
            ' after the tree is built.
            hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Head-content template: it adds the hidden field, wrapped in line breaks, to the
            ' placeholder that the master page supplies.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim hidden As HiddenField = Me.__BuildControlhdnClassID()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, any error text set on one request is not restored on the next
            ' postback, so a stale message cannot reappear on its own.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' Starts hidden; code has to set Visible to True before the error markup and lblError
            ' are rendered at all.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' The static markup before and after lblError wraps the label in a definition list, so
            ' the message appears inside the error styling.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            ' The empty value makes this placeholder count as "nothing chosen" for
            ' RequiredFieldValidator2, whose InitialValue defaults to an empty string.
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = Me.__BuildControl__control3()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' Keeps the "-" placeholder added at the end of this method when the list is later
            ' data-bound, because bound rows are appended after it instead of replacing it.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            ' Selecting a class posts the page back at once and raises
            ' dopClass_SelectedIndexChanged, which is wired two lines below.
            ctrl.AutoPostBack = True
            Me.__BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' Only controls that post with the "Validator" group, here btnContinue, trigger this
            ' check; the auto-postback lists skip it.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            ' The asterisk is shown in place of ErrorMessage next to the list when validation
            ' fails.
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim ctrl As New DropDownList()
            drpCurrentAcademicYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentAcademicYear"
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ' A year change posts back and runs drpCurrentAcademicYear_SelectedIndexChanged, so
            ' the lists that depend on the year can be refreshed before the user goes on.
            ctrl.AutoPostBack = True
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.drpCurrentAcademicYear_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentTerm() As DropDownList
            Dim ctrl As New DropDownList()
            drpCurrentTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentTerm"
            ctrl.DataTextField = "TermName"
            ctrl.DataValueField = "TermID"
            ' A term change posts back in the same way, through
            ' drpCurrentTerm_SelectedIndexChanged.
            ctrl.AutoPostBack = True
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.drpCurrentTerm_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldopGenExam() As DropDownList
            Dim ctrl As New DropDownList()
            dopGenExam = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopGenExam"
            ctrl.DataTextField = "ExamName"
            ctrl.DataValueField = "ExamID"
            ' Unlike the other lists, this one has no AutoPostBack and no handler; its value is
            ' only read when the Download button posts.
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim ctrl As New Button()
            btnContinue = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnContinue"
            ctrl.Text = "Download"
            ctrl.CssClass = "button"
            ' Shares the group with RequiredFieldValidator2, so clicking Download with "-" still
            ' selected fails validation and btnContinue_Click does not run.
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnContinue_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim ctrl As New Panel()
            pnlClassDetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlClassDetails"
            ' Visible from the start, so the form shows on first load whether or not pnlError is
            ' displayed.
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' The literals build a two-column table: a label cell and then an input cell for each
            ' of class, year, term and exam, with the buttons in the last row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table class=""adminlist"">" & vbCrLf & "          <tr>" & vbCrLf & "                <td>"))
            Dim classLabel As Label = Me.__BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim classList As DropDownList = Me.__BuildControldopClass()
            parser.AddParsedSubObject(classList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim classValidator As RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
            parser.AddParsedSubObject(classValidator)
            parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Academic Year:</td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim yearList As DropDownList = Me.__BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Term: </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim termList As DropDownList = Me.__BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>Exam: </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim examList As DropDownList = Me.__BuildControldopGenExam()
            parser.AddParsedSubObject(examList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    "))
            Dim continueButton As Button = Me.__BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' The Cancel button is plain HTML that sends the browser to Default.aspx on the
            ' client, with no postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' The error panel is added before the details panel, so any error shows above the
            ' form.
            Dim errorPanel As Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim detailsPanel As Panel = Me.__BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_genexams_download_aspx)
            ' The master page file has to be set here, during tree building; the page framework
            ' does not allow it to be changed after the PreInit stage.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Registers the builders by placeholder name; they run only when the master page
            ' instantiates its content placeholders, not at this point.
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Binds the shared resource read in the constructor; without it, the page could not
            ' draw on that resource for its static text.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so that reading form, query-string or cookie values
            ' rejects input that looks like markup.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value that identifies this page type to the page framework; it must stay
            ' stable between builds of the same markup.
            Return 966213226
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

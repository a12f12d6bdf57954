' Builds the control tree for the DownloadAssTemplate page, a form for choosing a class, subject,
' academic year and term before a download. The constructor records the page path and, once per
' application domain, the files whose change triggers a rebuild. FrameworkInitialize sets the
' string resource pointer, builds the tree, registers those dependencies and turns on request
' validation, in that order. The tree applies iRecord.master and supplies a "mainContent"
' template. That template holds two hidden fields, a hidden error panel, and a details panel whose
' controls are built by the private builder functions. The builders store each control in its page
' field and wire the class list, the year list and the Download button to code-behind handlers.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_classes_downloadasstemplate_aspx
        Inherits Global.myRecords_Classes_DownloadAssTemplate
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the dependency array below is built only by the first
        ''' page created in the application domain.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' The path is set on every instance, before the shared setup, because it identifies
            ' this page's virtual file.
            MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/DownloadAssTemplate.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The upper bound is 3, so the array holds four paths: the page, the master page
                ' and both code-behind files.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Classes/DownloadAssTemplate.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.vb"
                dependencies(3) = "~/myRecords/Classes/DownloadAssTemplate.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds; 30,000,000 s divided by 86,400 is about 347 days, and
            ' ASP.NET ignores it while debug compilation is on.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Assigning the page field first means code-behind reading hdnStudentID gets the same
            ' instance that is placed in the tree.
            hdnStudentID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnStudentID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, an error message shows only on the request that sets it and is
            ' cleared by the next postback.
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
            ' The panel and the label inside it render nothing until code-behind sets Visible to
            ' True.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            ' The error label is placed inside this definition-list markup, so its text appears
            ' within the system-message block.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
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
            ' The "-" placeholder is added to Items at build time, before any data binding, so it
            ' stays the first entry.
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
        Private Function __BuildControldopClass() As DropDownList
            Dim ctrl As New DropDownList()
            dopClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopClass"
            ' AppendDataBoundItems keeps the placeholder when the list is bound; binding again
            ' without clearing Items adds the bound entries a second time.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "ClassName"
            ctrl.DataValueField = "ClassID"
            ctrl.Width = New Unit(150.0R, UnitType.Pixel)
            ' Each class change posts back at once and runs dopClass_SelectedIndexChanged, while
            ' the subject list is only read on a later postback.
            ctrl.AutoPostBack = True
            __BuildControl__control2(ctrl.Items)
            AddHandler ctrl.SelectedIndexChanged, AddressOf Me.dopClass_SelectedIndexChanged
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator2() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator2"
            ' ControlToValidate names a control by ID, so renaming dopClass without updating this
            ' string makes the validator throw when the page loads.
            ctrl.ControlToValidate = "dopClass"
            ctrl.ErrorMessage = "Required"
            ' Both validators and btnContinue share the "Validator" group, so the Download click
            ' checks that a class and a subject are chosen.
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Subject:"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Text = "-"
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(__ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control5()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldopSubject() As DropDownList
            Dim ctrl As New DropDownList()
            dopSubject = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSubject"
            ' As with the class list, bound subjects are appended after the placeholder; this list
            ' has no AutoPostBack and no change handler.
            ctrl.AppendDataBoundItems = True
            ctrl.DataTextField = "SubjectName"
            ctrl.DataValueField = "SubjectID"
            ctrl.Width = New Unit(200.0R, UnitType.Pixel)
            __BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator4() As RequiredFieldValidator
            Dim ctrl As New RequiredFieldValidator()
            RequiredFieldValidator4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RequiredFieldValidator4"
            ctrl.ControlToValidate = "dopSubject"
            ctrl.ErrorMessage = "Required"
            ctrl.ValidationGroup = "Validator"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("*"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpCurrentAcademicYear() As DropDownList
            Dim ctrl As New DropDownList()
            drpCurrentAcademicYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpCurrentAcademicYear"
            ' Without AppendDataBoundItems, binding this list replaces its items, so it has no
            ' placeholder and some year is always selected once bound.
            ctrl.DataTextField = "AcademicYear"
            ctrl.DataValueField = "YearID"
            ' A year change posts back and runs drpCurrentAcademicYear_SelectedIndexChanged; the
            ' term list has no AutoPostBack, so its value is read only on the next postback.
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
            ' No validator covers the term list; an unbound list posts no selected value.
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
            ' Validation runs only for the "Validator" group, and btnContinue_Click is raised
            ' after that validation.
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
            ' The details panel is visible from the start, unlike the error panel, so the form
            ' shows on first load.
            ctrl.Visible = True
            Dim parser As IParserAccessor = ctrl
            ' The literals interleaved with the builders form one table: a row each for class,
            ' subject, year and term, then a button row.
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
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </td>" & vbCrLf & "                </tr>                      " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Academic Year:</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim yearList As DropDownList = __BuildControldrpCurrentAcademicYear()
            parser.AddParsedSubObject(yearList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Term:</td>" & vbCrLf & "<td>" & vbCrLf))
            Dim termList As DropDownList = __BuildControldrpCurrentTerm()
            parser.AddParsedSubObject(termList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</td>" & vbCrLf & "</tr> " & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td colspan=""2"" align=""center"">" & vbCrLf))
            Dim continueButton As Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            ' Cancel is a plain HTML button that sends the browser to AutoMain.aspx with no
            ' postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='AutoMain.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The script tag uses a path relative to this page, two folders up, so moving the page
            ' changes which file it loads.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Download Class List with Assessment Template" & vbCrLf & "</div>" & vbCrLf))
            Dim studentIdField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classIdField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classDetailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(classDetailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As myrecords_classes_downloadasstemplate_aspx)
            ' The class and year lists post back, so restoring the scroll position keeps the user
            ' at the same place in the form.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is set before the content template is added, so later formatting with
            ' CurrentCulture uses it.
            Me.InitializeCulture()
            ' "mainContent" must match a ContentPlaceHolder ID in iRecord.master; the template is
            ' built when the master page is applied.
            MyBase.AddContentTemplate("mainContent", CType(New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)), ITemplate))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built, so any resource-based literal created
            ' during the build can read its markup.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Request validation is enabled after the tree exists; markup-like form, query string
            ' or cookie values then throw HttpRequestValidationException when first read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' View state validation uses this value, so changing it makes pages already rendered
            ' fail on their next postback.
            Return -1947455603
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

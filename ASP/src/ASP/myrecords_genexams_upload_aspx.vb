Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Builds the upload page's control tree in code on top of myRecords_GenExams_upload. That base
    ''' class must provide the protected fields assigned below, plus btnLoad_Click,
    ''' btnContinue_Click, btnConfirm_Click and grd_PageIndexChanging.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_genexams_upload_aspx
        Inherits Global.myRecords_GenExams_upload
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These fields are Shared, so the first instance fills them and every later request reuses
        ''' the same values.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/GenExams/upload.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' The upper bound is 3, so the array holds four entries: the page, the master
                ' page, its code file and the page's code file. A change to any of them marks the
                ' compiled page as out of date.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/GenExams/upload.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.vb"
                dependencies(3) = "~/myRecords/GenExams/upload.aspx.vb"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is counted in seconds and is set again on every new instance.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' The head content holds only a line break.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnTermID() As HiddenField
            Dim ctrl As New HiddenField()
            ' Each builder stores the new control in its protected field before returning it, so
            ' the code-behind can reach the control by name.
            hdnTermID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnTermID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnClassID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnClassID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnExamID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnExamID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnExamID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctrl As New Label()
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' View state is off for this label, so an error message shows only on the response
            ' that set it and is gone after the next postback.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctrl As New Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' The error panel starts hidden and appears only when code turns it on.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf &
                "        <dt class=""error"">Error</dt>" & vbCrLf &
                "            <dd class=""error message fade"">" & vbCrLf &
                vbTab & "            <ul>" & vbCrLf &
                "                    "))
            ' The label sits inside the list markup, so the message text renders within the styled
            ' error block.
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf &
                "            </dd>" & vbCrLf &
                "    </dl>" & vbCrLf &
                "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfuAssessment() As FileUpload
            Dim ctrl As New FileUpload()
            fuAssessment = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "fuAssessment"
            ctrl.Width = New Unit(230.0, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As Button
            Dim ctrl As New Button()
            btnLoad = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnLoad"
            ctrl.Text = "Upload"
            ctrl.CssClass = "button"
            ' An Upload click posts back and runs btnLoad_Click.
            AddHandler ctrl.Click, AddressOf Me.btnLoad_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlUpload() As Panel
            Dim ctrl As New Panel()
            pnlUpload = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlUpload"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""newadmin"">" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td>" & vbCrLf &
                "            "))
            Dim upload As FileUpload = __BuildControlfuAssessment()
            parser.AddParsedSubObject(upload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim loadButton As Button = __BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            ' Cancel is a plain HTML button. It navigates to Default.aspx in the browser, with no
            ' postback and no validation.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              <input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf &
                "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "    </table>" & vbCrLf &
                "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctrl As New Label()
            Label2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label2"
            ctrl.Text = "Class:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtClass() As TextBox
            Dim ctrl As New TextBox()
            txtClass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtClass"
            ctrl.Width = New Unit(200.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctrl As New Label()
            Label1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            ctrl.Text = "Exam:"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExam() As TextBox
            Dim ctrl As New TextBox()
            txtExam = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtExam"
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAccYear() As TextBox
            Dim ctrl As New TextBox()
            txtAccYear = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAccYear"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTerm() As TextBox
            Dim ctrl As New TextBox()
            txtTerm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTerm"
            ctrl.Width = New Unit(150.0, UnitType.Pixel)
            ctrl.ReadOnly = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim ctrl As New Button()
            btnContinue = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnContinue"
            ctrl.Text = "Save Marks"
            ' Save Marks starts hidden. It belongs to the "Validator" group, so only validators in
            ' that group run when it is clicked.
            ctrl.Visible = False
            ctrl.CssClass = "button"
            ctrl.ValidationGroup = "Validator"
            AddHandler ctrl.Click, AddressOf Me.btnContinue_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnConfirm() As Button
            Dim ctrl As New Button()
            btnConfirm = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnConfirm"
            ctrl.CssClass = "button"
            ' confirm returns false when the user cancels. The click then returns false, no
            ' postback happens and btnConfirm_Click does not run.
            ctrl.OnClientClick = "return confirm('Sure you want to confirm all marks(All Score Types)? Confirmed marks cannot be modified!')"
            ctrl.Text = "Confirm Marks"
            ctrl.Visible = False
            AddHandler ctrl.Click, AddressOf Me.btnConfirm_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As DataBoundLiteralControl
            ' Two static strings with one data-bound slot between them. Slot 0 receives the row
            ' number.
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control5
            Return ctrl
        End Function

        Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts from zero across the whole data source, not per page, so adding
            ' 1 gives a running number. With 25 rows per page, the first row of page 2 shows 26.
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control5()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' No extract method is given, so the "No" column takes part in display only, not
            ' two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim field As TemplateField = __BuildControl__control3()
            __ctrl.Add(field)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctrl As New GridView()
            grd = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grd"
            ctrl.AllowPaging = True
            ' The template "No" column comes first. AutoGenerateColumns then adds one column per
            ' field of whatever is bound.
            ctrl.AutoGenerateColumns = True
            ' The bound data must contain a StudentID field, otherwise binding fails.
            ctrl.DataKeyNames = New String() {"StudentID"}
            ' With paging on, the grid shows 25 rows per page. PageIndexChanging must be handled
            ' or the grid throws when the page changes, which is why a handler is attached below.
            ctrl.PageSize = 25
            __BuildControl__control2(ctrl.Columns)
            AddHandler ctrl.PageIndexChanging, AddressOf Me.grd_PageIndexChanging
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim ctrl As New Panel()
            pnlClassDetails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlClassDetails"
            ' The details panel, with Save Marks, Confirm Marks and the grid, stays hidden until
            ' code shows it.
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf &
                "    <thead>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <th colspan=""2"">" & vbCrLf &
                "                Exam Details" & vbCrLf &
                "            </th>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "    </thead>" & vbCrLf &
                "    <tbody>" & vbCrLf &
                "         <tr>" & vbCrLf &
                "        <td>"))
            Dim classLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim classText As TextBox = __BuildControltxtClass()
            parser.AddParsedSubObject(classText)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf &
                "        </td>" & vbCrLf &
                "    </tr>  " & vbCrLf &
                "    <tr>" & vbCrLf &
                "        <td>"))
            Dim examLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(examLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
            Dim examText As TextBox = __BuildControltxtExam()
            parser.AddParsedSubObject(examText)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf &
                "        </td>" & vbCrLf &
                "    </tr>" & vbCrLf &
                "    <tr>" & vbCrLf &
                "        <td>Academic Year:</td>" & vbCrLf &
                "        <td>" & vbCrLf &
                "        "))
            Dim accYearText As TextBox = __BuildControltxtAccYear()
            parser.AddParsedSubObject(accYearText)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf &
                "        </td>" & vbCrLf &
                "    </tr>" & vbCrLf &
                "    <tr>" & vbCrLf &
                "        <td>Term :</td>" & vbCrLf &
                "        <td>" & vbCrLf &
                "        "))
            Dim termText As TextBox = __BuildControltxtTerm()
            parser.AddParsedSubObject(termText)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf &
                "        </td>" & vbCrLf &
                "    </tr>" & vbCrLf &
                "    </tbody>" & vbCrLf &
                "    <tfoot>" & vbCrLf &
                "        <tr>" & vbCrLf &
                "            <td colspan=""2"">" & vbCrLf &
                "                <input type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf &
                "                "))
            Dim continueButton As Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim confirmButton As Button = __BuildControlbtnConfirm()
            parser.AddParsedSubObject(confirmButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf &
                "        </tr>" & vbCrLf &
                "    </tfoot>" & vbCrLf &
                "</table>" & vbCrLf &
                "<p>&nbsp;</p>" & vbCrLf &
                "<div style=""overflow:scroll; width:700px; height:500px"">" & vbCrLf &
                "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & vbCrLf &
                "        "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""componentheading"">" & vbCrLf &
                "        Upload General Exam Scores" & vbCrLf &
                "    </div>" & vbCrLf))
            ' The three hidden fields render before the panels and keep their values across
            ' postbacks.
            Dim termField As HiddenField = __BuildControlhdnTermID()
            parser.AddParsedSubObject(termField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim examField As HiddenField = __BuildControlhdnExamID()
            parser.AddParsedSubObject(examField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            Dim errorPanel As Panel = __BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim uploadPanel As Panel = __BuildControlpnlUpload()
            parser.AddParsedSubObject(uploadPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim detailsPanel As Panel = __BuildControlpnlClassDetails()
            parser.AddParsedSubObject(detailsPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_genexams_upload_aspx)
            ' The master page is set before the content templates are added. "headContent" and
            ' "mainContent" must match placeholders in iRecord.master.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is set before any control is built, so culture-dependent formatting, such as
            ' the row numbers, uses it.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            ' The main content places the heading, the hidden fields, then the error, upload and
            ' details panels, in that order.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource must be registered before the tree is built.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' File dependencies are attached to every instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation. Form, query string and cookie values are checked when
            ' first read, and suspect markup raises an exception at that point.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1371804883
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

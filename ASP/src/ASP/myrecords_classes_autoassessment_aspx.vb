' Builds the control tree of a page for uploading a filled class assessment, placed into the
' master page's "mainContent" placeholder. FrameworkInitialize calls __BuildControlTree, which
' registers __BuildControlContent1 as the content builder; that builder adds two hidden fields and
' then three panels: error, upload and class details. Each __BuildControl function stores its
' control in the matching base-class field before configuring it, so the base-class handlers
' btnLoad_Click, btnContinue_Click, btnConfirm_Click and grd_PageIndexChanging act on the same
' instances that render. The error panel, the details panel and the Validate and Confirm buttons
' start hidden, so they render or raise Click only after code sets Visible to True. The three
' shared fields are filled once by the first instance and reused by every later request.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_classes_autoassessment_aspx
        Inherits Global.myRecords_Classes_AutoAssessment

        ''' <summary>
        ''' Set to True only after __fileDependencies has been assigned, so an instance that sees
        ''' True finds the dependency list already built.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Left as Nothing and handed to SetStringResourcePointer with a length of 0.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' The wrapped form of the four paths below. FrameworkInitialize adds it to every instance,
        ''' not only the first.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myRecords/Classes/AutoAssessment.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' An upper bound of 3 gives four slots. Adding a dependency means raising the
                ' bound as well as adding an assignment.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/myRecords/Classes/AutoAssessment.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Classes/AutoAssessment.aspx.cs"
                ' Lists the page markup, the master page and their code files as the files this
                ' page's build depends on.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Set on every construction because the value applies to the current request. The unit
            ' is seconds, so 30,000,000 is close to a year.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnStudentID() As HiddenField
            Dim ctl As New HiddenField()
            ' After this line, the base class's hdnStudentID refers to this control, and any value
            ' the code-behind puts in it round-trips through the browser.
            hdnStudentID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnStudentID"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnClassID() As HiddenField
            Dim ctl As New HiddenField()
            hdnClassID = ctl
            ctl.TemplateControl = Me
            ctl.ID = "hdnClassID"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As Label
            Dim ctl As New Label()
            lblError = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "lblError"
            ' With view state off, text set on one request is not carried into the next postback.
            ' An error message therefore shows only in the response where code set it.
            ctl.EnableViewState = False
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As Panel
            Dim ctl As New Panel()
            pnlError = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlError"
            ' Starts hidden. The literal markup and lblError inside it render only when code sets
            ' Visible to True.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            ' Children render in the order they are added: the opening list markup, then lblError,
            ' then the closing markup. This puts the message inside the styled error block.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = __BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfuAssessment() As FileUpload
            Dim ctl As New FileUpload()
            ' The base class reads the uploaded file through fuAssessment. No size limit or
            ' file-type filter is set here.
            fuAssessment = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "fuAssessment"
            ctl.Width = New Unit(230.0R, UnitType.Pixel)
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As Button
            Dim ctl As New Button()
            btnLoad = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnLoad"
            ctl.Text = "Upload"
            ctl.CssClass = "button"
            ' Runs btnLoad_Click in the base class. No ValidationGroup is set, so the "Validator"
            ' group's validators do not run on this button.
            AddHandler ctl.Click, AddressOf btnLoad_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlUpload() As Panel
            Dim ctl As New Panel()
            pnlUpload = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlUpload"
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <table class=""newadmin"">" & vbCrLf & "    <tr><td>" & vbCrLf & "    "))
            Dim upload As FileUpload = __BuildControlfuAssessment()
            parser.AddParsedSubObject(upload)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim loadButton As Button = __BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            ' The Cancel input is plain HTML that navigates to AutoMain.aspx in the browser, so it
            ' posts nothing back to the server.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <input type=""button"" value=""Cancel"" onclick=""self.location='AutoMain.aspx'"" class=""button"" />" & vbCrLf & "    </td></tr>" & vbCrLf & "    </table>" & vbCrLf & "    "))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim ctl As New Label()
            Label2 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Label2"
            ctl.Text = "Class:"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtClass() As TextBox
            Dim ctl As New TextBox()
            txtClass = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtClass"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            ' A ReadOnly TextBox ignores any value posted for it, so the text shown is whatever
            ' the server last set and kept in view state.
            ctl.ReadOnly = True
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim ctl As New Label()
            Label1 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Label1"
            ctl.Text = "Subject:"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSubject() As TextBox
            Dim ctl As New TextBox()
            txtSubject = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtSubject"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            ctl.ReadOnly = True
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim ctl As New Label()
            Label3 = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "Label3"
            ctl.Text = "Teacher:"
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTeacherName() As TextBox
            Dim ctl As New TextBox()
            txtTeacherName = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtTeacherName"
            ctl.Width = New Unit(200.0R, UnitType.Pixel)
            ctl.ReadOnly = True
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAccYear() As TextBox
            Dim ctl As New TextBox()
            txtAccYear = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtAccYear"
            ctl.Width = New Unit(100.0R, UnitType.Pixel)
            ctl.ReadOnly = True
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTerm() As TextBox
            Dim ctl As New TextBox()
            txtTerm = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "txtTerm"
            ctl.Width = New Unit(150.0R, UnitType.Pixel)
            ctl.ReadOnly = True
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnContinue() As Button
            Dim ctl As New Button()
            btnContinue = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnContinue"
            ctl.Text = "Validate"
            ' Hidden until code shows it. Once visible, a click runs the validators in the
            ' "Validator" group before btnContinue_Click.
            ctl.Visible = False
            ctl.CssClass = "button"
            ctl.ValidationGroup = "Validator"
            AddHandler ctl.Click, AddressOf btnContinue_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnConfirm() As Button
            Dim ctl As New Button()
            btnConfirm = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "btnConfirm"
            ctl.CssClass = "button"
            ' The script returns the result of the confirm dialog. Choosing Cancel returns false,
            ' which stops the postback, so btnConfirm_Click does not run.
            ctl.OnClientClick = "return confirm('Sure you want to confirm all marks(All Score Types)? Confirmed marks cannot be modified!')"
            ctl.Text = "[ Confirm Marks ]"
            ctl.Visible = False
            AddHandler ctl.Click, AddressOf btnConfirm_Click
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As DataBoundLiteralControl
            ' Renders a line break and indent, the row number, then another line break and indent.
            Dim ctl As New DataBoundLiteralControl(2, 1)
            ctl.TemplateControl = Me
            ctl.SetStaticString(0, vbCrLf & "                    ")
            ctl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctl.DataBinding, AddressOf __DataBind__control5
            Return ctl
        End Function

        ''' <summary>
        ''' Runs when each grid row data-binds and fills the single bound slot of its literal with
        ''' that row's one-based number.
        ''' </summary>
        Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
            ' In a GridView item template the binding container is the GridViewRow, which
            ' implements IDataItemContainer. Used anywhere else, this cast can throw.
            Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
            ' DataItemIndex counts from zero across the whole data source. For example, with
            ' PageSize 25, the third row of page 2 has index 26 and shows 27.
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            ' Called once for each row as the item template is instantiated, so every row gets its
            ' own literal and its own DataBinding handler.
            Dim literal As DataBoundLiteralControl = __BuildControl__control5()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' The second argument is Nothing, so this column contributes no values when row values
            ' are extracted.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            ' "No" is the header text of the row-number column.
            field.HeaderText = "No"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            ' The template field is the only column declared in the markup.
            Dim field As TemplateField = __BuildControl__control3()
            __ctrl.Add(field)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrd() As GridView
            Dim ctl As New GridView()
            grd = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "grd"
            ctl.AllowPaging = True
            ' With AutoGenerateColumns on, the declared "No" field renders first, followed by one
            ' column for each field of the bound data.
            ctl.AutoGenerateColumns = True
            ' The bound data must contain a StudentID field, or binding throws. DataKeys(i) then
            ' gives the StudentID of row i on the current page.
            ctl.DataKeyNames = New String() {"StudentID"}
            ' 25 rows per page. For example, 60 students make three pages of 25, 25 and 10 rows.
            ctl.PageSize = 25
            __BuildControl__control2(ctl.Columns)
            ' The grid has no DataSourceID, so paging depends on grd_PageIndexChanging. That
            ' handler has to set the new page index and bind the data again.
            AddHandler ctl.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlClassDetails() As Panel
            Dim ctl As New Panel()
            pnlClassDetails = ctl
            ctl.TemplateControl = Me
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "pnlClassDetails"
            ' Starts hidden, so the exam details, the Validate and Confirm buttons and the result
            ' grid appear only after code shows this panel.
            ctl.Visible = False
            Dim parser As IParserAccessor = ctl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table class=""adminlist"">" & vbCrLf & "    <thead>" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""2"">" & vbCrLf & "                Exam Details" & vbCrLf & "            </th>" & vbCrLf & "        </tr>" & vbCrLf & "    </thead>" & vbCrLf & "    <tbody>" & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim classLabel As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(classLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim classBox As TextBox = __BuildControltxtClass()
            parser.AddParsedSubObject(classBox)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim subjectLabel As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(subjectLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim subjectBox As TextBox = __BuildControltxtSubject()
            parser.AddParsedSubObject(subjectBox)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "        <tr>" & vbCrLf & "                    <td>"))
            Dim teacherLabel As Label = __BuildControlLabel3()
            parser.AddParsedSubObject(teacherLabel)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            Dim teacherBox As TextBox = __BuildControltxtTeacherName()
            parser.AddParsedSubObject(teacherBox)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>                      " & vbCrLf & "        <tr>" & vbCrLf & "        <td>Current Academic Year</td>" & vbCrLf & "        <td>" & vbCrLf & "        "))
            Dim yearBox As TextBox = __BuildControltxtAccYear()
            parser.AddParsedSubObject(yearBox)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "        </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "        <td>Current Term</td>" & vbCrLf & "        <td>" & vbCrLf & "        "))
            Dim termBox As TextBox = __BuildControltxtTerm()
            parser.AddParsedSubObject(termBox)
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "        </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </tbody>" & vbCrLf & "    <tfoot>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                <input type=""button"" value=""Cancel"" onclick=""self.location='AutoMain.aspx'"" class=""button"" />" & vbCrLf & "                "))
            Dim continueButton As Button = __BuildControlbtnContinue()
            parser.AddParsedSubObject(continueButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim confirmButton As Button = __BuildControlbtnConfirm()
            parser.AddParsedSubObject(confirmButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </tfoot>  " & vbCrLf & "</table>" & vbCrLf & "<p>&nbsp;</p>" & vbCrLf & vbCrLf & "<div style=""overflow:scroll; width:700px; height:500px"">" & vbCrLf & "        "))
            Dim grid As GridView = __BuildControlgrd()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "</div>" & vbCrLf))
            Return ctl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Upload Filled Class Assessment Template" & vbCrLf & "</div>" & vbCrLf))
            Dim studentField As HiddenField = __BuildControlhdnStudentID()
            parser.AddParsedSubObject(studentField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Dim classField As HiddenField = __BuildControlhdnClassID()
            parser.AddParsedSubObject(classField)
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
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_classes_autoassessment_aspx)
            ' Keeps the browser's scroll position across postbacks such as paging the grid or
            ' pressing Validate.
            __ctrl.MaintainScrollPositionOnPostBack = True
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "Untitled Page"
            ' Runs before any content exists. The row numbers later format with CurrentCulture.
            Me.InitializeCulture()
            ' The content builder runs only when the master page instantiates the template into
            ' its placeholder with this ID. Until then the page's control fields stay Nothing.
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialization runs first. The control tree is built only after that, and
            ' the dependencies are added after the tree.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation for this request. Later reads of form, query string or
            ' cookie values that look like markup raise an exception.
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2022933780
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace

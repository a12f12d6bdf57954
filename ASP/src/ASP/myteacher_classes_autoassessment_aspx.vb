' Builds the control tree for a page where a file is uploaded, the class details are shown
' read-only, and the marks are validated and then confirmed. Each Build function creates one
' control and stores it in the base-class field of the same name, so the handlers and code in
' myTeacher_Classes_AutoAssessment can reach it. Each then returns the control to a parent, which
' adds it with AddParsedSubObject between literal HTML fragments, so the order of the calls is the
' render order. FrameworkInitialize starts the chain, BuildControlTree registers BuildContent1 for
' the master page's "mainContent" placeholder, and BuildContent1 assembles the upload row, the
' error panel and the class-details panel holding the grid. The error and class-details panels
' start hidden, so nothing in them shows until other code sets Visible.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    '''<summary>
    '''Page class built from AutoAssessment.aspx.
    '''</summary>
    Public Class myteacher_classes_autoassessment_aspx
        Inherits myTeacher_Classes_AutoAssessment

        Public Sub New()
            ' Setting the app-relative path in the constructor anchors "~" and relative URLs, such
            ' as the master page and ../../Scripts/Scripts.js, to this page's folder.
            MyBase.AppRelativeVirtualPath = "~/myTeacher/Classes/AutoAssessment.aspx"
        End Sub

        ''' <summary>
        ''' The field is stored in hdnStudentID before its properties are set, so the base class
        ''' sees the same instance that is added to the tree.
        ''' </summary>
        Private Function BuildHdnStudentID() As HiddenField
            Dim field As New HiddenField()
            hdnStudentID = field
            field.TemplateControl = Me
            field.ID = "hdnStudentID"
            Return field
        End Function

        Private Function BuildHdnClassID() As HiddenField
            Dim field As New HiddenField()
            hdnClassID = field
            field.TemplateControl = Me
            field.ID = "hdnClassID"
            Return field
        End Function

        ''' <summary>
        ''' With view state off, text set on one request is not restored on the next postback, so
        ''' the message shows only on the response where code sets it.
        ''' </summary>
        Private Function BuildLblError() As Label
            Dim label As New Label()
            lblError = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "lblError"
            label.EnableViewState = False
            Return label
        End Function

        ''' <summary>
        ''' The label sits between the two literal fragments, so its text renders inside the list
        ''' markup; calling BuildLblError before the first fragment would move it outside the list.
        ''' </summary>
        Private Function BuildPnlError() As Panel
            Dim panel As New Panel()
            pnlError = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlError"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <dl id=""system-message"">" & vbCrLf & "        <dt class=""error"">Error</dt>" & vbCrLf & "            <dd class=""error message fade"">" & vbCrLf & vbTab & "            <ul>" & vbCrLf & "                    "))
            Dim errorLabel As Label = BuildLblError()
            parser.AddParsedSubObject(errorLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & "            </ul>" & vbCrLf & "            </dd>" & vbCrLf & "    </dl>" & vbCrLf & "    "))
            Return panel
        End Function

        Private Function BuildFuAssessment() As FileUpload
            Dim upload As New FileUpload()
            fuAssessment = upload
            upload.TemplateControl = Me
            upload.ApplyStyleSheetSkin(Me)
            upload.ID = "fuAssessment"
            ' The file input is drawn 230 pixels wide; the uploaded file is reached through
            ' fuAssessment in btnLoad_Click.
            upload.Width = New Unit(230.0, UnitType.Pixel)
            Return upload
        End Function

        ''' <summary>
        ''' No ValidationGroup is set, so a click runs only the validators that have no group,
        ''' unlike btnContinue.
        ''' </summary>
        Private Function BuildBtnLoad() As Button
            Dim button As New Button()
            btnLoad = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnLoad"
            button.Text = "Upload"
            button.CssClass = "button"
            AddHandler button.Click, AddressOf btnLoad_Click
            Return button
        End Function

        Private Function BuildLabel2() As Label
            Dim label As New Label()
            Label2 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label2"
            label.Text = "Class:"
            Return label
        End Function

        ''' <summary>
        ''' A read-only TextBox ignores posted values and keeps its Text from view state, so edits
        ''' made in the browser cannot change what the server reads.
        ''' </summary>
        Private Function BuildTxtClass() As TextBox
            Dim textBox As New TextBox()
            txtClass = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtClass"
            textBox.Width = New Unit(200.0, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        Private Function BuildLabel1() As Label
            Dim label As New Label()
            Label1 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label1"
            label.Text = "Subject:"
            Return label
        End Function

        Private Function BuildTxtSubject() As TextBox
            Dim textBox As New TextBox()
            txtSubject = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSubject"
            textBox.Width = New Unit(200.0, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        Private Function BuildLabel3() As Label
            Dim label As New Label()
            Label3 = label
            label.ApplyStyleSheetSkin(Me)
            label.ID = "Label3"
            label.Text = "Teacher:"
            Return label
        End Function

        Private Function BuildTxtTeacherName() As TextBox
            Dim textBox As New TextBox()
            txtTeacherName = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtTeacherName"
            textBox.Width = New Unit(200.0, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        Private Function BuildTxtAccYear() As TextBox
            Dim textBox As New TextBox()
            txtAccYear = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtAccYear"
            textBox.Width = New Unit(100.0, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        Private Function BuildTxtTerm() As TextBox
            Dim textBox As New TextBox()
            txtTerm = textBox
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtTerm"
            textBox.Width = New Unit(150.0, UnitType.Pixel)
            textBox.ReadOnly = True
            Return textBox
        End Function

        ''' <summary>
        ''' Only validators in the "Validator" group run before btnContinue_Click, and none of them
        ''' are declared here.
        ''' </summary>
        Private Function BuildBtnContinue() As Button
            Dim button As New Button()
            btnContinue = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnContinue"
            button.Text = "Validate"
            button.CssClass = "button"
            button.ValidationGroup = "Validator"
            AddHandler button.Click, AddressOf btnContinue_Click
            Return button
        End Function

        ''' <summary>
        ''' The client script returns the result of confirm(); Cancel returns false and stops the
        ''' postback, so btnConfirm_Click runs only after the user accepts. The button starts
        ''' hidden.
        ''' </summary>
        Private Function BuildBtnConfirm() As Button
            Dim button As New Button()
            btnConfirm = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnConfirm"
            button.CssClass = "button"
            button.OnClientClick = "return confirm('Sure you have confirmed all marks(All Score Types)? Confirmed marks cannot be modified!')"
            button.Text = "[ Marks Confirmed ]"
            button.Visible = False
            AddHandler button.Click, AddressOf btnConfirm_Click
            Return button
        End Function

        ''' <summary>
        ''' Two static strings and one bound slot render as static 0, bound value, static 1, which
        ''' wraps the row number in whitespace.
        ''' </summary>
        Private Function BuildRowNumberLiteral() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                   ")
            literal.SetStaticString(1, vbCrLf & "                ")
            AddHandler literal.DataBinding, AddressOf RowNumberLiteral_DataBinding
            Return literal
        End Function

        ''' <summary>
        ''' DataItemIndex counts across the whole data source, not within the page, so with PageSize
        ''' 25 the first row of page two shows 26. The cast expects the binding container to be a
        ''' row implementing IDataItemContainer and throws InvalidCastException otherwise.
        ''' </summary>
        Public Sub RowNumberLiteral_DataBinding(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Runs once for each row the template is instantiated into, giving every row its own
        ''' literal and DataBinding handler.
        ''' </summary>
        Private Sub BuildRowNumberTemplate(ByVal container As Control)
            Dim literal As DataBoundLiteralControl = BuildRowNumberLiteral()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(literal)
        End Sub

        Private Function BuildRowNumberField() As TemplateField
            Dim field As New TemplateField()
            ' Passing Nothing as the extract method means this template returns no values for
            ' two-way binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildRowNumberTemplate), Nothing)
            field.HeaderText = "No"
            Return field
        End Function

        Private Sub BuildGridColumns(ByVal columns As DataControlFieldCollection)
            Dim field As TemplateField = BuildRowNumberField()
            columns.Add(field)
        End Sub

        ''' <summary>
        ''' DataKeyNames needs a "StudentID" column in the bound data, or binding fails. Paging
        ''' needs the PageIndexChanging handler, since a GridView paged without a data source
        ''' control throws when that event goes unhandled.
        ''' </summary>
        Private Function BuildGrd() As GridView
            Dim grid As New GridView()
            grd = grid
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grd"
            grid.AutoGenerateColumns = True
            grid.DataKeyNames = New String() {"StudentID"}
            grid.AllowPaging = True
            grid.PageSize = 25
            BuildGridColumns(grid.Columns)
            AddHandler grid.PageIndexChanging, AddressOf grd_PageIndexChanging
            Return grid
        End Function

        ''' <summary>
        ''' The panel groups the read-only class details, the Validate and Confirm buttons, and the
        ''' grid, so one Visible switch shows or hides them all.
        ''' </summary>
        Private Function BuildPnlClassDetails() As Panel
            Dim panel As New Panel()
            pnlClassDetails = panel
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "pnlClassDetails"
            panel.Visible = False
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table>               " & vbCrLf & vbCrLf & "  <tr>" & vbCrLf & "                    <td>"))
            parser.AddParsedSubObject(BuildLabel2())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            parser.AddParsedSubObject(BuildTxtClass())
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "                <tr>" & vbCrLf & "                    <td>"))
            parser.AddParsedSubObject(BuildLabel1())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            parser.AddParsedSubObject(BuildTxtSubject())
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>  " & vbCrLf & "                 <tr>" & vbCrLf & "                    <td>"))
            parser.AddParsedSubObject(BuildLabel3())
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
            parser.AddParsedSubObject(BuildTxtTeacherName())
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "                    </td>" & vbCrLf & "                </tr>                      " & vbCrLf & "           " & vbCrLf & "<tr>" & vbCrLf & "<td>Current Academic Year</td>" & vbCrLf & "<td>" & vbCrLf))
            parser.AddParsedSubObject(BuildTxtAccYear())
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "<tr>" & vbCrLf & "<td>Current Term</td>" & vbCrLf & "<td>" & vbCrLf))
            parser.AddParsedSubObject(BuildTxtTerm())
            parser.AddParsedSubObject(New LiteralControl("                        " & vbCrLf & "</td>" & vbCrLf & "</tr> " & vbCrLf & "</table>" & vbCrLf & "<p></p>" & vbCrLf & "<table>" & vbCrLf & "<tr>" & vbCrLf & vbCrLf & "<td align=""center"">" & vbCrLf))
            parser.AddParsedSubObject(BuildBtnContinue())
            parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildBtnConfirm())
            ' The Cancel button is plain HTML and navigates to AutoMain.aspx without a postback,
            ' so no server handler runs. The grid that follows scrolls inside a fixed 700 by 500
            ' pixel box.
            parser.AddParsedSubObject(New LiteralControl("&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;" & vbCrLf & "<input type=""button"" value=""Cancel"" onclick=""self.location='AutoMain.aspx'"" class=""button"" />" & vbCrLf & "</td>" & vbCrLf & "</tr>" & vbCrLf & "</table>" & vbCrLf & "<div style=""overflow:scroll; width:700px; height:500px"">" & vbCrLf))
            parser.AddParsedSubObject(BuildGrd())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
            Return panel
        End Function

        ''' <summary>
        ''' Runs when the master page instantiates the "mainContent" template. The hidden fields go
        ''' first and carry hdnStudentID and hdnClassID through each form post.
        ''' </summary>
        Private Sub BuildContent1(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf & "<div class=""componentheading"">" & vbCrLf & "Upload Filled Class Assessment Template" & vbCrLf & "</div>" & vbCrLf))
            parser.AddParsedSubObject(BuildHdnStudentID())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(BuildHdnClassID())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div>" & vbCrLf))
            parser.AddParsedSubObject(BuildPnlError())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    <table>" & vbCrLf & "    <tr><td>" & vbCrLf & "    "))
            parser.AddParsedSubObject(BuildFuAssessment())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(BuildBtnLoad())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </td></tr>" & vbCrLf & "    " & vbCrLf & "    </table>" & vbCrLf))
            parser.AddParsedSubObject(BuildPnlClassDetails())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "</div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The master page is set here, during FrameworkInitialize, which is early enough for it to
        ''' apply; "mainContent" must match a ContentPlaceHolder ID in iTeacher.master. The culture
        ''' is set before any content is built, so number formatting such as the row numbers follows
        ''' it.
        ''' </summary>
        Private Sub BuildControlTree(ByVal target As myteacher_classes_autoassessment_aspx)
            target.MaintainScrollPositionOnPostBack = True
            target.MasterPageFile = "~/myTeacher/iTeacher.master"
            target.Title = "Untitled Page"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildContent1)))
            Dim parser As IParserAccessor = target
            ' Only whitespace is added directly to the page; all visible content comes through the
            ' content template.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The base initialization runs before the tree is built. ValidateInput runs afterward, so
        ''' posted form, query or cookie values that look like markup raise an
        ''' HttpRequestValidationException when they are read.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            BuildControlTree(Me)
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value, so every instance reports the same type hash.
        ''' </summary>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -184002010
        End Function

        ''' <summary>
        ''' All request handling is left to the base page.
        ''' </summary>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

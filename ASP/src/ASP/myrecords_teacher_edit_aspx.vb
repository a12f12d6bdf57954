' Builds the Edit Teacher page as an HTTP handler over myRecords_Teacher_Edit. The constructor
' records the page's virtual path and, on first construction only, its file dependency list.
' FrameworkInitialize then assembles the control tree, which fills the iRecord master's
' "mainContent" placeholder. The tree holds a hidden error panel wrapping an error label, a staff
' ID text box, a search link and an Edit button wired to btnEdit_Click. Each builder stores its
' new control in the matching field so that the page's handlers can reach it.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class myrecords_teacher_edit_aspx
        Inherits Global.myRecords_Teacher_Edit
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance, so the dependency list is built once and then reused by all
        ''' later requests for this page.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myRecords/Teacher/Edit.aspx"
            ' Only the first construction builds the list; later instances skip straight to the
            ' script timeout.
            If Not __initialized Then
                ' Upper bound 3 gives four slots, indexes 0 to 3, one per listed file.
                Dim dependencies(3) As String
                dependencies(0) = "~/myRecords/Teacher/Edit.aspx"
                dependencies(1) = "~/myRecords/iRecord.master"
                dependencies(2) = "~/myRecords/iRecord.master.cs"
                dependencies(3) = "~/myRecords/Teacher/Edit.aspx.cs"
                ' The wrapped result is kept in the shared field and is attached to each instance
                ' in FrameworkInitialize.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' This runs on every construction, not only the first, so each request sets the
            ' timeout again.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblError() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ' The field is assigned before the control is configured, so the base class sees the
            ' same instance that ends up in the tree.
            lblError = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblError"
            ' With view state off, the label's text is not carried across postbacks and must be
            ' set again on each request that shows an error.
            ctrl.EnableViewState = False
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlError() As System.Web.UI.WebControls.Panel
            Dim ctrl As New System.Web.UI.WebControls.Panel()
            pnlError = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlError"
            ' The panel and its nested label stay out of the output until code sets Visible to
            ' True.
            ctrl.Visible = False
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            ' Opening markup comes first, so the error label renders inside the list within the
            ' error block.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <dl id=""system-message"">" &
                vbCrLf & "        <dt class=""error"">Error</dt>" &
                vbCrLf & "            <dd class=""error message fade"">" &
                vbCrLf & vbTab & "            <ul>" &
                vbCrLf & "                    "))
            Dim errorLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblError()
            parser.AddParsedSubObject(errorLabel)
            ' Closing tags must follow the label to balance the markup opened above.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbTab & "            </ul>" &
                vbCrLf & "            </dd>" &
                vbCrLf & "    </dl>" &
                vbCrLf & "    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTeacherID() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtTeacherID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTeacherID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnEdit() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnEdit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnEdit"
            ctrl.Text = "Edit"
            ctrl.CssClass = "button"
            ' The Click handler is bound here, so btnEdit_Click only runs for buttons built by
            ' this method.
            AddHandler ctrl.Click, AddressOf Me.btnEdit_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Children render in the order they are added: script include, error panel, then the
            ' table holding the ID box, search link and Edit button.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" &
                vbCrLf & "    "))
            Dim errorPanel As System.Web.UI.WebControls.Panel = Me.__BuildControlpnlError()
            parser.AddParsedSubObject(errorPanel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""admintable"">" &
                vbCrLf & "        <tr>" &
                vbCrLf & "            <td>Staff ID:</td>" &
                vbCrLf & "            <td colspan=""4"">" &
                vbCrLf & "                "))
            Dim teacherIdBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtTeacherID()
            parser.AddParsedSubObject(teacherIdBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <a href=""javascript:popSecondaryLarge('/velveRia/myRecords/Teacher/Search.aspx?lookup=Y')"">Search</a>" &
                vbCrLf & "            </td>" &
                vbCrLf & "            <td>" &
                vbCrLf & "                "))
            Dim editButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnEdit()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" &
                vbCrLf & "        </tr>" &
                vbCrLf & "    </table>" &
                vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As myrecords_teacher_edit_aspx)
            ' Setting the master page here, during framework initialisation, comes before PreInit,
            ' after which changing it is not allowed.
            __ctrl.MasterPageFile = "~/myRecords/iRecord.master"
            __ctrl.Title = "myRecords: Edit Teacher"
            Me.InitializeCulture()
            ' The template is only run when the master's "mainContent" placeholder is filled, so
            ' that placeholder ID must exist in iRecord.master.
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' This whitespace sits outside any content region.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The tree must be built before the dependencies are attached and input validation is
            ' turned on.
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form and query string values are checked when read.
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1301297777
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

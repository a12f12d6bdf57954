' Builds the page for editing one user's permissions. The constructor records the virtual path
' and, once per application domain, the shared file dependency list, and FrameworkInitialize then
' builds the control tree under Lib.master. The mainContent template creates a hidden user ID
' field, a user name label, six check boxes and a Save button. Each is stored in the matching
' field inherited from myLibrary_Users_Permission, so that class's handlers can read and set them.
' Save's Click is the only server event wired here.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_users_permission_aspx
        Inherits myLibrary_Users_Permission

        ''' <summary>
        ''' Shared flag: the first instance fills __fileDependencies, and every later instance skips
        ''' straight to reusing it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The path is set per instance; only the dependency list below is guarded by
            ' __initialized.
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Users/Permission.aspx"
            If Not __initialized Then
                ' An upper bound of 3 means four entries: the page, the master, and the two code
                ' files named below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Users/Permission.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Users/Permission.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Applied on every construction, so each request handled by this page gets this
            ' timeout.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' headContent receives only a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnUserID() As System.Web.UI.WebControls.HiddenField
            Dim control As New System.Web.UI.WebControls.HiddenField()
            ' Assigning hdnUserID exposes the control to the base class under that name. This
            ' control gets no stylesheet skin.
            hdnUserID = control
            control.TemplateControl = Me
            control.ID = "hdnUserID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblUserName() As System.Web.UI.WebControls.Label
            Dim control As New System.Web.UI.WebControls.Label()
            ' A Label renders as text and posts no value back, so the user name is shown read-only
            ' on this form.
            lblUserName = control
            control.TemplateControl = Me
            ' The skin is applied before ID is set, so properties assigned afterwards override the
            ' theme's stylesheet skin.
            control.ApplyStyleSheetSkin(Me)
            control.ID = "lblUserName"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkCirc() As System.Web.UI.WebControls.CheckBox
            Dim control As New System.Web.UI.WebControls.CheckBox()
            chkCirc = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkCirc"
            ' Text is the caption rendered beside the box. Checked stays at its default of False
            ' unless other code sets it.
            control.Text = "Circulation"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkMbr() As System.Web.UI.WebControls.CheckBox
            Dim control As New System.Web.UI.WebControls.CheckBox()
            chkMbr = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkMbr"
            ' Each check box follows the same pattern: field assignment, skin, ID, caption. Only
            ' ID and Text differ between them.
            control.Text = "Member Manage"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkCata() As System.Web.UI.WebControls.CheckBox
            Dim control As New System.Web.UI.WebControls.CheckBox()
            chkCata = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkCata"
            control.Text = "Cataloging"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkReport() As System.Web.UI.WebControls.CheckBox
            Dim control As New System.Web.UI.WebControls.CheckBox()
            chkReport = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkReport"
            control.Text = "Report"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkAdmin() As System.Web.UI.WebControls.CheckBox
            Dim control As New System.Web.UI.WebControls.CheckBox()
            chkAdmin = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkAdmin"
            control.Text = "Administration"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkSuspend() As System.Web.UI.WebControls.CheckBox
            Dim control As New System.Web.UI.WebControls.CheckBox()
            chkSuspend = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "chkSuspend"
            control.Text = "Suspended"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnSave = control
            control.TemplateControl = Me
            ' As with the check boxes, the skin goes on first so the Save caption set below is the
            ' one shown.
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnSave"
            control.Text = "Save"
            ' Click is routed to btnSave_Click inherited from myLibrary_Users_Permission.
            AddHandler control.Click, AddressOf btnSave_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Children are appended in render order: the hidden field, a row with the name label,
            ' one cell with the six check boxes separated by whitespace literals, then a row with
            ' Save.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim userIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnUserID()
            parser.AddParsedSubObject(userIDField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td>User Name:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim userNameLabel As System.Web.UI.WebControls.Label = __BuildControllblUserName()
            parser.AddParsedSubObject(userNameLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
            ' The six boxes share one cell spanning both columns and are independent controls, so
            ' any combination of them can be ticked at once.
            Dim circulationBox As System.Web.UI.WebControls.CheckBox = __BuildControlchkCirc()
            parser.AddParsedSubObject(circulationBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim memberBox As System.Web.UI.WebControls.CheckBox = __BuildControlchkMbr()
            parser.AddParsedSubObject(memberBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim catalogBox As System.Web.UI.WebControls.CheckBox = __BuildControlchkCata()
            parser.AddParsedSubObject(catalogBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim reportBox As System.Web.UI.WebControls.CheckBox = __BuildControlchkReport()
            parser.AddParsedSubObject(reportBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim adminBox As System.Web.UI.WebControls.CheckBox = __BuildControlchkAdmin()
            parser.AddParsedSubObject(adminBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
            Dim suspendBox As System.Web.UI.WebControls.CheckBox = __BuildControlchkSuspend()
            parser.AddParsedSubObject(suspendBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' The table ends after the Save row; unlike the edit form, this page adds no Cancel
            ' control.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_users_permission_aspx)
            ' Set during FrameworkInitialize so the master page is known before the init phase
            ' applies it. The title text is what the browser shows unless other code changes it.
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' Both keys must match placeholder IDs in Lib.master. Each builder's method runs when
            ' the master page instantiates that region.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2039050340
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

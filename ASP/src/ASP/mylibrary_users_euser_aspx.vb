' Builds the librarian edit form page. The constructor records the page's virtual path and, once
' per application domain, a shared list of file dependencies. FrameworkInitialize then builds the
' control tree, with Lib.master as master page. The mainContent template creates the hidden user
' ID field, the name and comment boxes and the Save button, and stores each one in the page field
' that the code-behind reads and writes.
Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_users_euser_aspx
        Inherits myLibrary_Users_eUser

        ''' <summary>
        ''' Shared flag, so only the first instance builds __fileDependencies and every later
        ''' instance reuses it.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the __initialized check, so each page object knows
            ' its own virtual path.
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Users/eUser.aspx"
            If Not __initialized Then
                __stringResource = Nothing
                ' A VB upper bound of 3 gives four slots, indexes 0 to 3, one for each file listed
                ' below.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Users/eUser.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Users/eUser.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Assigned on every construction, not only inside the one-time block, so every request
            ' served by this page gets it.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' headContent receives only a line break, so this page adds nothing visible to that
            ' region.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnUserID() As System.Web.UI.WebControls.HiddenField
            Dim control As New System.Web.UI.WebControls.HiddenField()
            ' Assigning the field is what lets getUser and btnSave_Click reach this control.
            ' Unlike the other controls, the hidden field gets no ApplyStyleSheetSkin call.
            hdnUserID = control
            control.TemplateControl = Me
            control.ID = "hdnUserID"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtName = control
            control.TemplateControl = Me
            ' The skin is applied before ID and Width are set, so the 321-pixel width given here
            ' wins over any width from the theme's stylesheet skin.
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtName"
            control.Width = New System.Web.UI.WebControls.Unit(321.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtComment() As System.Web.UI.WebControls.TextBox
            Dim control As New System.Web.UI.WebControls.TextBox()
            txtComment = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtComment"
            ' MultiLine renders a textarea, so the comment can hold line breaks.
            control.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            control.Width = New System.Web.UI.WebControls.Unit(218.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As System.Web.UI.WebControls.Button
            Dim control As New System.Web.UI.WebControls.Button()
            btnSave = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "btnSave"
            control.Text = "Save"
            ' Click goes to btnSave_Click, which reloads the user by hdnUserID.Value and saves the
            ' edited name and comment.
            AddHandler control.Click, AddressOf btnSave_Click
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Children are appended in render order: the hidden field first, then the table
            ' holding the name box, the comment box and Save, between literal HTML fragments.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim userIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnUserID()
            parser.AddParsedSubObject(userIDField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""adminlist"">" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""2"">Edit Librarian Info</th>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Librarian:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim nameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Comments:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim commentBox As System.Web.UI.WebControls.TextBox = __BuildControltxtComment()
            parser.AddParsedSubObject(commentBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim saveButton As System.Web.UI.WebControls.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            ' Cancel is raw HTML, not a server control, so clicking it navigates on the client and
            ' raises no postback or server event.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='ViewUSer.aspx'"" />" & vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_users_euser_aspx)
            ' MasterPageFile is set during FrameworkInitialize because it must be in place before
            ' the page's init phase applies the master page.
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The keys headContent and mainContent must match placeholder IDs in Lib.master. Each
            ' builder runs its method only when the master page instantiates that region.
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: base setup, then the tree, then the dependencies. ValidateInput comes
            ' last and marks the request collections for checking, so later reads such as
            ' Request.QueryString in getUser can throw on markup-like input.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            MyBase.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -142405344
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

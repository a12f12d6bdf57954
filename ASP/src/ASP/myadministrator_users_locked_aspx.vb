' Builds the locked-users page: a grid listing UserId, UserName and ProfileID with an Unlock check
' box in each row, followed by a table holding an Unlock button and a Cancel button.
' FrameworkInitialize points at the string resource, builds the tree, adds the file dependencies
' and turns on request validation, in that order. The tree takes iAdmin.master as layout and fills
' its headContent and mainContent placeholders. The grid and server button are kept in the
' inherited grd and btnUnlock fields, and the button's Click goes to the inherited
' btnUnlock_Click.
Option Strict On
Option Explicit On


Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class myadministrator_users_locked_aspx
    Inherits Global.myAdministrator_Users_locked
    Implements System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances, so only the first constructor to run fills the resource and
    ''' dependency fields.
    ''' </summary>
    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/myAdministrator/Users/locked.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' An upper bound of 3 makes four slots, one per path below: the page, the master, and
            ' the code file of each.
            Dim dependencies(3) As String
            dependencies(0) = "~/myAdministrator/Users/locked.aspx"
            dependencies(1) = "~/myAdministrator/iAdmin.master"
            dependencies(2) = "~/myAdministrator/iAdmin.master.vb"
            dependencies(3) = "~/myAdministrator/Users/locked.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Set on each construction, so every request to this page gets the long timeout, not just
        ' the first.
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' headContent gets only a line break, so this page adds nothing to the master's head area.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "UserId"
        field.HeaderText = "UserID"
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control4() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "UserName"
        field.HeaderText = "Name"
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        field.DataField = "ProfileID"
        field.HeaderText = "ProfileID"
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.CheckBox
        ' Built afresh for every row, so there is one chkUnlock per row. It is not stored in a
        ' page field like the grid and button.
        Dim checkBox As New Global.System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        ' The ID is unique only inside its row, since each grid row is a naming container, so code
        ' must look the box up through each row rather than on the page.
        checkBox.ID = "chkUnlock"
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim checkBox As Global.System.Web.UI.WebControls.CheckBox = __BuildControl__control8()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control6() As Global.System.Web.UI.WebControls.TemplateField
        Dim field As New Global.System.Web.UI.WebControls.TemplateField()
        ' The second argument is Nothing, so the template has no two-way binding step. The check
        ' box's state is read from the control itself, never extracted into a data item.
        field.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control7), Nothing)
        field.HeaderText = "Unlock"
        Return field
    End Function

    ''' <summary>
    ''' Adds the columns in cell order: 0 UserId, 1 UserName, 2 ProfileID, 3 the Unlock check box.
    ''' Bound rows must expose the three field names, or binding fails.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.WebControls.DataControlFieldCollection)
        Dim userIdField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control3()
        __ctrl.Add(userIdField)
        Dim userNameField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control4()
        __ctrl.Add(userNameField)
        Dim profileIdField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control5()
        __ctrl.Add(profileIdField)
        Dim unlockField As Global.System.Web.UI.WebControls.TemplateField = __BuildControl__control6()
        __ctrl.Add(unlockField)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlgrd() As Global.System.Web.UI.WebControls.GridView
        Dim gridView As New Global.System.Web.UI.WebControls.GridView()
        ' Stored in the inherited grd field before it is configured, so code in the base class
        ' reaches this instance.
        Me.grd = gridView
        gridView.TemplateControl = Me
        gridView.ApplyStyleSheetSkin(Me)
        gridView.ID = "grd"
        ' Only the four columns added next render, and fields in the data that aren't named there
        ' are not shown.
        gridView.AutoGenerateColumns = False
        __BuildControl__control2(gridView.Columns)
        Return gridView
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnUnlock() As Global.System.Web.UI.WebControls.Button
        Dim button As New Global.System.Web.UI.WebControls.Button()
        Me.btnUnlock = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnUnlock"
        button.Text = "Unlock"
        button.CssClass = "button"
        ' Clicking posts back and runs btnUnlock_Click after the rows' check boxes have taken
        ' their posted state.
        AddHandler button.Click, AddressOf Me.btnUnlock_Click
        Return button
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim gridView As Global.System.Web.UI.WebControls.GridView = __BuildControlgrd()
        parser.AddParsedSubObject(gridView)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "     <table class=""newadmin"">" & vbCrLf & "        <thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim button As Global.System.Web.UI.WebControls.Button = __BuildControlbtnUnlock()
        parser.AddParsedSubObject(button)
        ' Cancel is plain markup with no postback. It sends the browser to Default.aspx in the
        ' same folder, i.e. ~/myAdministrator/Users/Default.aspx, and nothing on the server runs
        ' for it.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    <input id=""btCancel"" type=""button"" value=""Cancel"" onclick=""self.location='Default.aspx'"" class=""button"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </thead>" & vbCrLf & "     </table>" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal __ctrl As myadministrator_users_locked_aspx)
        __ctrl.MasterPageFile = "~/myAdministrator/iAdmin.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' Each name must match a ContentPlaceHolder in iAdmin.master, so headContent and
        ' mainContent both need to exist there.
        Me.AddContentTemplate("headContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Me.AddContentTemplate("mainContent", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' This page builds no resource-based literals, but the pointer is still set before the
        ' tree is built.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        ' From here on, reading request values that look like markup throws rather than returning
        ' them.
        Me.Request.ValidateInput()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -517456365
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        ' Hands the request to the base page, which runs the page lifecycle: init, load, postback
        ' events such as the Unlock click, then render.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

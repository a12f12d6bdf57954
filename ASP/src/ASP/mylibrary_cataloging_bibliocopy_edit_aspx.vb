' Builds the edit-copy page for a library catalog. On construction it records its virtual path,
' and the first instance also records the files the page depends on. FrameworkInitialize then
' attaches the Lib.master master page, supplies two content templates and switches on request
' validation. The main template lays out three hidden fields, a barcode box, a description box, a
' status list and Submit and Cancel buttons inside an HTML table, stores each control in the
' inherited field of the same name and wires the buttons to the base class's click handlers.
' Request processing itself is passed straight to the base page.
Option Strict On
Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class mylibrary_cataloging_bibliocopy_edit_aspx
    Inherits myLibrary_Cataloging_Bibliocopy_edit
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances; it stays false until a constructor fills the dependency list, after
    ''' which later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list built from the four paths in the constructor and handed to
    ''' AddWrappedFileDependencies on every instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the shared check, because each page object carries its
        ' own path.
        MyBase.AppRelativeVirtualPath = "~/myLibrary/Cataloging/Bibliocopy_edit.aspx"
        If Not __initialized Then
            __stringResource = Nothing
            ' An upper bound of 3 gives four slots, indexes 0 to 3, one for each path below.
            Dim dependencies(3) As String
            dependencies(0) = "~/myLibrary/Cataloging/Bibliocopy_edit.aspx"
            dependencies(1) = "~/myLibrary/Lib.master"
            dependencies(2) = "~/myLibrary/Lib.master.cs"
            dependencies(3) = "~/myLibrary/Cataloging/Bibliocopy_edit.aspx.cs"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' Runs on every construction; ScriptTimeout is in seconds, so 30000000 allows about 347
        ' days before the request times out.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        ' The head template adds only a line break, so the master's head placeholder receives no
        ' controls from this page.
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Each builder below creates one control, stores it in the inherited field of the same name so
    ''' the base class can reach it, and ties it to this page through TemplateControl before
    ''' returning it for placement.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnBibID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdnBibID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnBibID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnCopyID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdnCopyID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCopyID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnBarcodeNm() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        hdnBarcodeNm = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnBarcodeNm"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBarcode() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtBarcode = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before the ID and other properties are set, so values assigned
        ' afterward override what the theme supplies.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtBarcode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDesc() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        txtDesc = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDesc"
        ' A fixed width of 298 pixels, set after the skin, so it wins over any skin width.
        ctrl.Width = New System.Web.UI.WebControls.Unit(298.0, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldopBibStatus() As System.Web.UI.WebControls.DropDownList
        Dim ctrl As New System.Web.UI.WebControls.DropDownList()
        dopBibStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dopBibStatus"
        ' Any data later bound to this list must expose Description for the shown text and Code
        ' for the submitted value, or DataBind fails.
        ctrl.DataTextField = "Description"
        ctrl.DataValueField = "Code"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSubmit() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnSubmit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSubmit"
        ctrl.Text = "Submit"
        ctrl.CssClass = "button"
        ' Click is routed to btnSubmit_Click in the base class; because the handler is attached as
        ' each instance builds its tree, every postback has it.
        AddHandler ctrl.Click, AddressOf btnSubmit_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnCancel() As System.Web.UI.WebControls.Button
        Dim ctrl As New System.Web.UI.WebControls.Button()
        btnCancel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnCancel"
        ctrl.Text = "Cancel"
        ctrl.CssClass = "button"
        AddHandler ctrl.Click, AddressOf btnCancel_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Controls and literal HTML are added in document order, so the rendered output follows
        ' this sequence; the hidden fields come first and sit outside the table.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim bibIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnBibID()
        parser.AddParsedSubObject(bibIDField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim copyIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnCopyID()
        parser.AddParsedSubObject(copyIDField)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim barcodeNmField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnBarcodeNm()
        parser.AddParsedSubObject(barcodeNmField)
        ' Opens the table with its header row; the asterisk on the barcode label is plain text
        ' only.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""libTable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""3"" align=""left"">Edit Copy</th>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>* Barcode Number:</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim barcodeBox As System.Web.UI.WebControls.TextBox = __BuildControltxtBarcode()
        parser.AddParsedSubObject(barcodeBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Description:</td>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
        Dim descBox As System.Web.UI.WebControls.TextBox = __BuildControltxtDesc()
        parser.AddParsedSubObject(descBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Status:</td>" & vbCrLf & "            <td colspan=""2"">" & vbCrLf & "                "))
        Dim statusList As System.Web.UI.WebControls.DropDownList = __BuildControldopBibStatus()
        parser.AddParsedSubObject(statusList)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
        Dim submitButton As System.Web.UI.WebControls.Button = __BuildControlbtnSubmit()
        parser.AddParsedSubObject(submitButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                &nbsp;" & vbCrLf & "                "))
        Dim cancelButton As System.Web.UI.WebControls.Button = __BuildControlbtnCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_bibliocopy_edit_aspx)
        ' The master page file is set while the tree is built, before PreInit ends, which is the
        ' only point at which ASP.NET accepts it.
        __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
        __ctrl.Title = "Untitled Page"
        Me.InitializeCulture()
        ' Both names must match ContentPlaceHolder IDs in Lib.master; the master instantiates each
        ' template into the placeholder of that name.
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization runs first; the tree is then built and dependencies attached, and
        ' validation is switched on last so that later reads of form, query string and cookie
        ' values are checked for potentially dangerous markup.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -760020537
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        ' Adds nothing of its own: the whole request lifecycle, including the button events, runs
        ' in the base page.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

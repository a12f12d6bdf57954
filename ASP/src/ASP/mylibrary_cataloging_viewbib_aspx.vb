' Builds the ViewBib page's controls and markup and hands them to the base class to fill. The
' constructor records the page path on every instance and, in the first instance only, stores the
' shared list of files the page depends on. When ProcessRequest runs the page, FrameworkInitialize
' sets the master page and registers two content templates. The mainContent template creates the
' labels, links and placeholders in render order and stores each one in a base-class field so the
' base class can fill it. The page also emits a client script, getBibID, which finds the hidden
' bibliography id by its rendered client id.
Option Strict On
Option Explicit On
Namespace ASP
''' <summary>
''' Page handler for ViewBib.aspx. It shows a title's basic bibliographic fields, links for managing
''' copies, and two placeholders, all inside Lib.master. It uses myLibrary_Cataloging_ViewBib as its
''' base class.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class mylibrary_cataloging_viewbib_aspx
    Inherits myLibrary_Cataloging_ViewBib
    Implements System.Web.IHttpHandler

    ''' <summary>
    ''' These are shared by all instances and filled once, by the first instance created in the
    ''' application domain.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Stays Nothing in this class; FrameworkInitialize passes it to SetStringResourcePointer on
    ''' every request.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped form of the four dependency paths, built once and attached to each
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' This is an instance property, so it is set before the one-time check and runs for every
        ' instance, not just the first.
        MyBase.AppRelativeVirtualPath = "~/myLibrary/Cataloging/ViewBib.aspx"
        ' Later instances skip reading the resource and dependencies and reuse these values.
        If Not __initialized Then
            __stringResource = Nothing
            ' A VB upper bound of 3 gives four slots.
            Dim dependencies(3) As String
            dependencies(0) = "~/myLibrary/Cataloging/ViewBib.aspx"
            dependencies(1) = "~/myLibrary/Lib.master"
            dependencies(2) = "~/myLibrary/Lib.master.cs"
            dependencies(3) = "~/myLibrary/Cataloging/ViewBib.aspx.cs"
            ' Editing any listed file makes the page stale.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' The flag is set only after both shared values are assigned, so later constructors
            ' skip straight to the timeout.
            __initialized = True
        End If
        ' The value is in seconds: 30000000 is about 347 days.
        MyBase.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnBibID() As System.Web.UI.WebControls.HiddenField
        Dim ctrl As New System.Web.UI.WebControls.HiddenField()
        ' The base-class field is set before the control is returned, so code there can use
        ' hdnBibID.
        hdnBibID = ctrl
        ctrl.TemplateControl = Me
        ' The client script below depends on this ID: inside the master page the rendered id gets
        ' a prefix but still ends in "_hdnBibID", so renaming the ID breaks getBibID.
        ctrl.ID = "hdnBibID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblMatType() As System.Web.UI.WebControls.Label
        ' No Text is set on this or the other labels, so each one renders empty until the base
        ' class gives it a value.
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblMatType = ctrl
        ctrl.TemplateControl = Me
        ' The skin is applied before the ID and other properties are set, so explicit values win
        ' over the skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblMatType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCollection() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblCollection = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCollection"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblCallNum() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblCallNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblCallNum"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTitle() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTitle"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblTitleRem() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblTitleRem = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblTitleRem"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPersName() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblPersName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPersName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblStmtRes() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblStmtRes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblStmtRes"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblOpac() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        lblOpac = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblOpac"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhypAdd() As System.Web.UI.WebControls.HyperLink
        Dim ctrl As New System.Web.UI.WebControls.HyperLink()
        hypAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' No NavigateUrl is assigned here, and a HyperLink omits href while NavigateUrl is empty,
        ' so the base class must set the target for the link to go anywhere.
        ctrl.ID = "hypAdd"
        ' The link text is added as a child literal, and HyperLink renders its child controls as
        ' its content.
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Add New Copy"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhypEdit() As System.Web.UI.WebControls.HyperLink
        Dim ctrl As New System.Web.UI.WebControls.HyperLink()
        ' Built the same way as hypAdd: the field is assigned first, and the visible text comes
        ' from a child literal rather than the Text property.
        hypEdit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hypEdit"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Edit Copy"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhypDel() As System.Web.UI.WebControls.HyperLink
        Dim ctrl As New System.Web.UI.WebControls.HyperLink()
        ' Like the other two links, this one gets no target here, and the child literal supplies
        ' its visible text.
        hypDel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hypDel"
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("Delete"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlplCopies() As System.Web.UI.WebControls.PlaceHolder
        ' A PlaceHolder renders no tag of its own, only the children added to it later, so if it
        ' stays empty nothing appears between the surrounding paragraph tags.
        Dim ctrl As New System.Web.UI.WebControls.PlaceHolder()
        plCopies = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "plCopies"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlplBibData() As System.Web.UI.WebControls.PlaceHolder
        Dim ctrl As New System.Web.UI.WebControls.PlaceHolder()
        plBibData = ctrl
        ctrl.TemplateControl = Me
        ' A second bare placeholder. Whatever is added to it renders after the copies section and
        ' before the client script.
        ctrl.ID = "plBibData"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Controls and literal markup are added in render order. Moving a call moves that field in
        ' the page.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        ' The hidden field is the first control in mainContent and sits outside the table, so it
        ' renders no visible cell.
        Dim bibIDField As System.Web.UI.WebControls.HiddenField = __BuildControlhdnBibID()
        parser.AddParsedSubObject(bibIDField)
        ' The header cell spans two columns to match the label cell and value cell in each later
        ' row.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""libTable"">" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""2"">Bibliography Basic Info</th>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Material Type:</td>" & vbCrLf & "            <td>"))
        Dim matTypeLabel As System.Web.UI.WebControls.Label = __BuildControllblMatType()
        parser.AddParsedSubObject(matTypeLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Collection:</td>" & vbCrLf & "            <td>"))
        Dim collectionLabel As System.Web.UI.WebControls.Label = __BuildControllblCollection()
        parser.AddParsedSubObject(collectionLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Call Number:</td>" & vbCrLf & "            <td>"))
        Dim callNumLabel As System.Web.UI.WebControls.Label = __BuildControllblCallNum()
        parser.AddParsedSubObject(callNumLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Title:</td>" & vbCrLf & "            <td>"))
        Dim titleLabel As System.Web.UI.WebControls.Label = __BuildControllblTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Remainder of Title:</td>" & vbCrLf & "            <td>"))
        Dim titleRemLabel As System.Web.UI.WebControls.Label = __BuildControllblTitleRem()
        parser.AddParsedSubObject(titleRemLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Personal Name:</td>" & vbCrLf & "            <td>"))
        Dim persNameLabel As System.Web.UI.WebControls.Label = __BuildControllblPersName()
        parser.AddParsedSubObject(persNameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Statement of Responsiblity, etc:</td>" & vbCrLf & "            <td>"))
        Dim stmtResLabel As System.Web.UI.WebControls.Label = __BuildControllblStmtRes()
        parser.AddParsedSubObject(stmtResLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Show in OPAC:</td>" & vbCrLf & "            <td>"))
        Dim opacLabel As System.Web.UI.WebControls.Label = __BuildControllblOpac()
        parser.AddParsedSubObject(opacLabel)
        ' This closes the table and adds an empty spacer paragraph before the row of links.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;&nbsp;</p>" & vbCrLf & "    <p>" & vbCrLf & "        "))
        Dim addLink As System.Web.UI.WebControls.HyperLink = __BuildControlhypAdd()
        parser.AddParsedSubObject(addLink)
        ' Renders "||" as a visible separator between the links.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("||" & vbCrLf & "        "))
        Dim editLink As System.Web.UI.WebControls.HyperLink = __BuildControlhypEdit()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("||" & vbCrLf & "        "))
        Dim delLink As System.Web.UI.WebControls.HyperLink = __BuildControlhypDel()
        parser.AddParsedSubObject(delLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </p>" & vbCrLf & "    <p>&nbsp;&nbsp;</p>" & vbCrLf & "    <p>" & vbCrLf & "        "))
        ' The copies placeholder sits inside a p element, so any block markup added to it ends up
        ' inside that paragraph.
        Dim copiesHolder As System.Web.UI.WebControls.PlaceHolder = __BuildControlplCopies()
        parser.AddParsedSubObject(copiesHolder)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </p>" & vbCrLf & "    <p>&nbsp;&nbsp;</p>" & vbCrLf & "    <p>" & vbCrLf & "        "))
        Dim bibDataHolder As System.Web.UI.WebControls.PlaceHolder = __BuildControlplBibData()
        ' getBibID returns the value of the first matching input, or null if none matches. Worked
        ' example: for a client id "ctl00_mainContent_hdnBibID" (26 characters), substring(26 - 9)
        ' = substring(17) gives "_hdnBibID", so the match holds whatever prefix the master adds.
        parser.AddParsedSubObject(bibDataHolder)
        ' getBibID reads the value of the input whose id is "hdnBibID" or ends with "_hdnBibID".
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </p>" & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function getBibID()" & vbCrLf & "        {" & vbCrLf & "            var inputs = document.getElementsByTagName(""input"");" & vbCrLf & "            for (var i = 0; i < inputs.length; i++)" & vbCrLf & "            {" & vbCrLf & "                var id = inputs[i].id;" & vbCrLf & "                if (id == ""hdnBibID"" || id.substring(id.length - 9) == ""_hdnBibID"")" & vbCrLf & "                    return inputs[i].value;" & vbCrLf & "            }" & vbCrLf & "            return null;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_viewbib_aspx)
        ' The master page is assigned before the templates are added. "headContent" and
        ' "mainContent" must name placeholders in Lib.master.
        __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
        __ctrl.Title = "Untitled Page"
        ' Called while the tree is built, so any culture that a base-class override of
        ' InitializeCulture sets is in place before later page events.
        Me.InitializeCulture()
        ' AddContentTemplate only records the builder; __BuildControlContent1 runs when the master
        ' page instantiates the template into its placeholder of that name.
        MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only whitespace is added directly to the page. With MasterPageFile set, all visible
        ' content comes through the two templates.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, before this page adds its own tree and dependencies.
        MyBase.FrameworkInitialize()
        ' The string resource pointer is set before the tree is built.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        ' Content templates are registered here but are not instantiated yet, so the label and
        ' link fields stay unset until the master page builds mainContent.
        __BuildControlTree(Me)
        ' Each instance attaches the same shared wrapped list that the first constructor built.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        ' Request collections are checked for markup-like input when they are read.
        MyBase.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Constant identifying this page type. View state written by this page is tied to it.
        Return -763652321
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
        ' The base Page.ProcessRequest runs the full page lifecycle for this request, which
        ' includes calling FrameworkInitialize above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

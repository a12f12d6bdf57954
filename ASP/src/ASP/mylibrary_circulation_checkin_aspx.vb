' Builds the check-in page, which has a barcode entry box, a button that adds the scanned item to
' a shelving cart, two link buttons that check in selected or all items, and a grid listing the
' cart. Each named control is stored in a base-class field, and its Click event is wired to a
' base-class handler while the tree is built. The grid's columns come from small builder methods
' called in display order, and the first column is a template that creates a separate checkbox for
' each row. Construction and FrameworkInitialize follow the usual pattern: the dependency list is
' filled once per application domain, then the master page is set and two content templates are
' registered.
Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_circulation_checkin_aspx
        Inherits Global.myLibrary_Circulation_CheckIn

        ''' <summary>
        ''' These three are shared by all instances, and only the first constructor in the
        ''' application domain fills them.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block.
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Circulation/CheckIn.aspx"
            If Not initialized Then
                stringResource = Nothing
                ' A VB upper bound of 3 gives four slots, one for each dependency path.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Circulation/CheckIn.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Circulation/CheckIn.aspx.cs"
                ' A change to any listed file makes the page stale.
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' ScriptTimeout is in seconds: 30000000 / 86400 is about 347 days.
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildHeadContent(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            ' The head template contributes only a line break.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlHdnMbrID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            ' The base-class field is assigned before the control is returned, so base-class code
            ' reaches the hidden field by name.
            hdnMbrID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnMbrID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlHdnBibID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hdnBibID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnBibID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlTxtCheckBarCode() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtCheckBarCode = ctrl
            ctrl.TemplateControl = Me
            ' The skin is applied before the ID, Text and handler are set, so values set
            ' explicitly here override the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCheckBarCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlBtnAddShelve() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnAddShelve = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnAddShelve"
            ctrl.Text = "Add to Shelving Cart"
            ' Wiring the handler while the tree is built means a postback from this button reaches
            ' btnAddShelve_Click in the base class.
            AddHandler ctrl.Click, AddressOf btnAddShelve_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLbtnCheckSelected() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As New System.Web.UI.WebControls.LinkButton()
            lbtnCheckSelected = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnCheckSelected"
            ctrl.Text = "Check in Selected Items"
            ' On postback, this link button raises lbtnCheckSelected_Click in the base class.
            AddHandler ctrl.Click, AddressOf lbtnCheckSelected_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlLbtnCheckAll() As System.Web.UI.WebControls.LinkButton
            Dim ctrl As New System.Web.UI.WebControls.LinkButton()
            lbtnCheckAll = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnCheckAll"
            ctrl.Text = "Check in all Items"
            ' On postback, this link button raises lbtnCheckAll_Click in the base class.
            AddHandler ctrl.Click, AddressOf lbtnCheckAll_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildControlChkCheck() As System.Web.UI.WebControls.CheckBox
            ' This checkbox is not stored in a page field because the template runs once per grid
            ' row. Each row gets its own CheckBox with the ID "chkCheck", kept unique by the row's
            ' naming container.
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkCheck"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildCheckItemTemplate(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            ' The checkbox is the row cell's only control, placed between two whitespace literals.
            Dim checkBox As System.Web.UI.WebControls.CheckBox = BuildControlChkCheck()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildCheckField() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            ' Nothing is passed as the extraction method, so no two-way bound values are read back
            ' out of this template.
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(AddressOf BuildCheckItemTemplate, Nothing)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildStatusDateField() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            ' The data bound to the grid must have a StatusDate field, or binding this column
            ' fails.
            field.DataField = "StatusDate"
            field.HeaderText = "Date Scanned"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildBarcodeField() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "BarcodeNm"
            field.HeaderText = "Barcode"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildTitleField() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Title"
            field.HeaderText = "Title"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildAuthorField() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Author"
            field.HeaderText = "Author"
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildShelveListColumns(ByVal columns As System.Web.UI.WebControls.DataControlFieldCollection)
            ' The order of the Add calls is the column order: checkbox, date scanned, barcode,
            ' title, author.
            Dim checkField As System.Web.UI.WebControls.TemplateField = BuildCheckField()
            columns.Add(checkField)
            Dim statusDateField As System.Web.UI.WebControls.BoundField = BuildStatusDateField()
            columns.Add(statusDateField)
            Dim barcodeField As System.Web.UI.WebControls.BoundField = BuildBarcodeField()
            columns.Add(barcodeField)
            Dim titleField As System.Web.UI.WebControls.BoundField = BuildTitleField()
            columns.Add(titleField)
            Dim authorField As System.Web.UI.WebControls.BoundField = BuildAuthorField()
            columns.Add(authorField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildControlGrdShelveList() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            grdShelveList = ctrl
            ctrl.TemplateControl = Me
            ' SkinID must be set before ApplyStyleSheetSkin so that the skin named "gvLibData" is
            ' the one applied.
            ctrl.SkinID = "gvLibData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdShelveList"
            ' With automatic columns off, the grid shows only the five columns added below,
            ' whatever other fields the data has.
            ctrl.AutoGenerateColumns = False
            ' An upper bound of 0 gives one slot, so BarcodeNm is the only key field.
            Dim keyNames(0) As String
            keyNames(0) = "BarcodeNm"
            ' Each bound row's DataKeys entry then holds its BarcodeNm value, so a row index maps
            ' to that row's barcode.
            ctrl.DataKeyNames = keyNames
            ' Columns are added after the key names and skin are set, directly into the grid's own
            ' Columns collection.
            BuildShelveListColumns(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildMainContent(ByVal container As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = container
            ' The external script tag comes first in mainContent, before the Search link that
            ' calls a client function.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../../Scripts/Scripts.js""></script>" & vbCrLf & "    "))
            Dim mbrIDField As System.Web.UI.WebControls.HiddenField = BuildControlHdnMbrID()
            parser.AddParsedSubObject(mbrIDField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim bibIDField As System.Web.UI.WebControls.HiddenField = BuildControlHdnBibID()
            parser.AddParsedSubObject(bibIDField)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""libTable"">" & vbCrLf & "      <tr>" & vbCrLf & "        <th valign=""top"" align=""left"">" & vbCrLf & "          Bibliography Check In:    </th>" & vbCrLf & "      </tr>" & vbCrLf & "      <tr>" & vbCrLf & "        <td class=""libTable"">" & vbCrLf & "          Barcode Number: " & vbCrLf & "            "))
            Dim barCodeBox As System.Web.UI.WebControls.TextBox = BuildControlTxtCheckBarCode()
            parser.AddParsedSubObject(barCodeBox)
            ' The Search link calls popSecondaryLarge in the browser with a path that carries
            ' lookup=Y; it does not post back.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("<a href=""javascript:popSecondaryLarge('/velveRia/myLibrary/Opac/Default.aspx?lookup=Y')"">Search</a>" & vbCrLf & "            "))
            Dim addShelveButton As System.Web.UI.WebControls.Button = BuildControlBtnAddShelve()
            parser.AddParsedSubObject(addShelveButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td>" & vbCrLf & "      </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <hr />" & vbCrLf & "    <p>" & vbCrLf & "        "))
            Dim checkSelectedLink As System.Web.UI.WebControls.LinkButton = BuildControlLbtnCheckSelected()
            parser.AddParsedSubObject(checkSelectedLink)
            ' A " |" literal separates the two link buttons.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" |" & vbCrLf & "        "))
            Dim checkAllLink As System.Web.UI.WebControls.LinkButton = BuildControlLbtnCheckAll()
            parser.AddParsedSubObject(checkAllLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </p>" & vbCrLf & "    Current Shelving Cart List" & vbCrLf & "    "))
            ' The grid is added last, after the "Current Shelving Cart List" text.
            Dim shelveGrid As System.Web.UI.WebControls.GridView = BuildControlGrdShelveList()
            parser.AddParsedSubObject(shelveGrid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal pageControl As mylibrary_circulation_checkin_aspx)
            ' The master page is set before the templates are added, and "headContent" and
            ' "mainContent" must name placeholders in Lib.master.
            pageControl.MasterPageFile = "~/myLibrary/Lib.master"
            pageControl.Title = "Untitled Page"
            ' Any culture the base class sets in InitializeCulture takes effect here, before later
            ' page events.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(AddressOf BuildHeadContent))
            MyBase.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(AddressOf BuildMainContent))
            ' Only whitespace is added directly to the page; visible content comes from the two
            ' templates.
            Dim parser As System.Web.UI.IParserAccessor = pageControl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource pointer is set before the tree is built, and the file
            ' dependencies are attached after it.
            MyBase.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(fileDependencies)
            ' Marks the request collections so they are checked for markup-like input when they
            ' are read.
            MyBase.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 367188686
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the request to the base Page, which runs the lifecycle, including
            ' FrameworkInitialize.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

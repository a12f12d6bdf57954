' Builds the copy-search page that runs inside the Lib.master layout. It shows a form with a text
' box labelled Barcode Starts With, an HTML/PDF format list and a Submit button, followed by a
' results grid of barcode, call number, author, title and collection. The constructor records the
' page path. On the first construction only, it also loads the string resource and the four file
' dependencies into Shared fields that every later instance reuses. FrameworkInitialize then
' builds the control tree, whose two content templates fill the master's headContent and
' mainContent regions. The builder methods store each control in inherited fields so the page's
' own code can read input and bind the grid.
Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_cataloging_copsearch_aspx
        Inherits Global.myLibrary_Cataloging_copSearch

        ''' <summary>
        ''' Becomes True once the two Shared fields below are filled, so later instances skip that
        ''' work. Being Shared, it is common to every instance of this page in the application
        ''' domain.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Page string resource read on first construction; FrameworkInitialize points each
        ''' instance at it with offset 0.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped form of the four dependency paths, built once and handed to the framework on
        ''' each request by FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myLibrary/Cataloging/copSearch.aspx"
            ' Only the first instance fills the Shared fields; __initialized is set last, after
            ' both fields hold values.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Cataloging/copSearch.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.vb"
                dependencies(3) = "~/myLibrary/Cataloging/copSearch.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30,000,000 allows about 347 days (30,000,000 /
            ' 86,400) per request; unlike the block above, it is set on every construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Fills the headContent region with a single line break, so the page adds only whitespace
        ''' to the master's head area.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates the barcode text box and stores it in the inherited txtBarCode field before
        ''' configuring it, so the page's own code reads the typed prefix through that field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBarCode() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtBarCode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtBarCode"
            Return ctrl
        End Function

        ''' <summary>
        ''' The visible text is upper case, while the lowercase value is what the list reports as
        ''' its selected value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "HTML"
            item.Value = "html"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "PDF"
            item.Value = "pdf"
            Return item
        End Function

        ''' <summary>
        ''' Adds HTML then PDF. Neither item is marked selected, so a DropDownList selects the first
        ''' one, HTML, by default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim htmlItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
            __ctrl.Add(htmlItem)
            Dim pdfItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
            __ctrl.Add(pdfItem)
        End Sub

        ''' <summary>
        ''' Creates the format list, exposes it through dopFormat and fills it so that index 0 is
        ''' html and index 1 is pdf.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopFormat() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            Me.dopFormat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopFormat"
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Submit button and attaches btnSumit_Click, a handler the base page class
        ''' supplies; it runs on postback when this button caused the postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSumit() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnSumit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSumit"
            ctrl.Text = "Submit"
            AddHandler ctrl.Click, AddressOf Me.btnSumit_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Each BoundField reads one named column from the bound data; binding fails if the data
        ''' source has no field of that name.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "BarcodeNm"
            field.HeaderText = "Barcode Number"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "CallNumber"
            field.HeaderText = "Call Number"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Author"
            field.HeaderText = "Author"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Title"
            field.HeaderText = "Title"
            Return field
        End Function

        ''' <summary>
        ''' The Description field is shown under the header Collection, so the header and field
        ''' names differ here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Description"
            field.HeaderText = "Collection"
            Return field
        End Function

        ''' <summary>
        ''' Adds the five columns in display order: barcode, call number, author, title, collection;
        ''' the order of these Add calls is the left-to-right column order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim barcodeField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control6()
            __ctrl.Add(barcodeField)
            Dim callNumberField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control7()
            __ctrl.Add(callNumberField)
            Dim authorField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control8()
            __ctrl.Add(authorField)
            Dim titleField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control9()
            __ctrl.Add(titleField)
            Dim collectionField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control10()
            __ctrl.Add(collectionField)
        End Sub

        ''' <summary>
        ''' Builds the results grid. SkinID is set before ApplyStyleSheetSkin so that the named
        ''' theme skin gvlibData is the one applied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdCopySearch() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            Me.grdCopySearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvlibData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdCopySearch"
            ' With AutoGenerateColumns off, only the five columns added below appear, whatever
            ' other fields the data carries.
            ctrl.AutoGenerateColumns = False
            ctrl.CellPadding = 4
            ' Each row keeps both CopyID and BibID as data keys, so the bound data must supply
            ' both fields; a row with CopyID 7 and BibID 3 has DataKeys(row).Values holding 7 and
            ' 3.
            Dim keys(1) As String
            keys(0) = "CopyID"
            keys(1) = "BibID"
            ctrl.DataKeyNames = keys
            ' Shown in place of the rows when the grid is bound to data with no rows.
            ctrl.EmptyDataText = "No Results found"
            Me.__BuildControl__control5(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Lays out mainContent as a two-column table holding the barcode box, format list and
        ''' button, then a rule and the results grid. Literal markup and controls are added
        ''' alternately, so the call order is the rendered order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table class=""newadmin"">" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""2"">Search Copy</th>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Barcode Starts With</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim barCode As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtBarCode()
            parser.AddParsedSubObject(barCode)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Format</td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim format As System.Web.UI.WebControls.DropDownList = Me.__BuildControldopFormat()
            parser.AddParsedSubObject(format)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td colspan=""2"" align=""center"">" & vbCrLf & "                "))
            Dim submitButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSumit()
            parser.AddParsedSubObject(submitButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <hr />" & vbCrLf & "    "))
            Dim grid As System.Web.UI.WebControls.GridView = Me.__BuildControlgrdCopySearch()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page before the content templates are registered. The names headContent
        ''' and mainContent must match content placeholders in Lib.master. The two trailing literals
        ''' add only line breaks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_copsearch_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            Me.AddContentTemplate("headContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("mainContent", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' Runs the base setup, points at the shared string resource, builds the tree, then
        ''' registers the file dependencies. ValidateInput comes last, so request values read
        ''' afterwards are checked for markup-like input and rejected with an exception if found.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value the framework uses to tell this page type apart, for example when
        ''' checking view state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -556037134
        End Function

        ''' <summary>
        ''' Passes the request unchanged to the base page's processing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

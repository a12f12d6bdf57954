Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Page class served for ViewMem.aspx. It adds control construction and rendering on top of the
    ''' base class, which owns the event handlers (btnCheckout_Click, btnHold_Click, checkOut_Renew,
    ''' removeHold) and the control fields these builders assign.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_circulation_viewmem_aspx
        Inherits myLibrary_Circulation_ViewMem
        Implements System.Web.IHttpHandler

        ''' <summary>
        ''' Set once by the first constructor call so that later instances reuse the shared resource
        ''' and dependency objects instead of rebuilding them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Shared string-resource handle. FrameworkInitialize points each instance at it, and
        ''' __RenderContent2 copies slices of it into the output through WriteUTF8ResourceString.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of source files. FrameworkInitialize attaches it to each instance so that a
        ''' change to any listed file can invalidate the page.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the page's app-relative path on every instance, but loads the shared statics only
        ''' on first construction. It also raises the request's script timeout to a very large value
        ''' on every instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/myLibrary/Circulation/ViewMem.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' In VB, Dim dependencies(3) declares upper bound 3, so the array holds four paths
                ' at indices 0 through 3.
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Circulation/ViewMem.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.cs"
                dependencies(3) = "~/myLibrary/Circulation/ViewMem.aspx.cs"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            MyBase.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Head content template. It contributes only a CRLF literal, so the master's head
        ''' placeholder gets no markup from this page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The hidden field keeps the member ID across postbacks. ObjectDataSource1 reads its Value
        ''' property as the select parameter, and __RenderContent2 embeds the same value in the
        ''' print link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMemID() As HiddenField
            Dim ctrl As New HiddenField()
            hdnMemID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnMemID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field for the member type. It is rendered at index 1 of the main content; nothing
        ''' in this class reads it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnMemType() As HiddenField
            Dim ctrl As New HiddenField()
            hdnMemType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnMemType"
            Return ctrl
        End Function

        ''' <summary>
        ''' DataBoundLiteralControl(3, 2) interleaves three static strings with two bound strings:
        ''' static0, bound0, static1, bound1, static2. The photo-frame table is split around the
        ''' image URL and the alt text.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(3, 2)
            ctrl.TemplateControl = Me
            ' Opens a 3x3 frame table whose centre cell holds an image link. The image comes from
            ' PhotoHandler.ashx, with the member value appended as the MemID query value.
            ctrl.SetStaticString(0, vbCrLf & New String(ControlChars.Tab, 5) & "<table border=""0"" cellpadding=""0"" cellspacing=""0"" class=""photo-frame"">" & vbCrLf &
                New String(ControlChars.Tab, 6) & "<tr>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""topx--""></td>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""top-x-""></td>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""top--x""></td>" & vbCrLf &
                New String(ControlChars.Tab, 6) & "</tr>" & vbCrLf &
                New String(ControlChars.Tab, 6) & "<tr>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""midx--""></td>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td><a href='#'>" & vbCrLf &
                New String(ControlChars.Tab, 8) & "<img src=""../../PhotoHandler.ashx?MemID=")
            ' Closes the MemID value, fixes the size at M, and opens the alt attribute. The second
            ' bound string lands here.
            ctrl.SetStaticString(1, "&Size=M"" style=""border:4px solid white"" alt='Photo of ")
            ctrl.SetStaticString(2, "' /></a></td>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""mid--x""></td>" & vbCrLf &
                New String(ControlChars.Tab, 6) & "</tr>" & vbCrLf &
                New String(ControlChars.Tab, 6) & "<tr>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""botx--""></td>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""bot-x-""></td>" & vbCrLf &
                New String(ControlChars.Tab, 7) & "<td class=""bot--x""></td>" & vbCrLf &
                New String(ControlChars.Tab, 6) & "</tr>" & vbCrLf &
                New String(ControlChars.Tab, 5) & "</table>" & vbCrLf &
                New String(ControlChars.Tab, 4))
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control3
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the literal's DataBinding fires during the FormView's binding and fills both
        ''' slots from the current item's Parameter field. For example, "A 1&amp;2" becomes
        ''' "A+1%262" in the URL and "A 1&amp;amp;2" in the alt text. A null value converts to an
        ''' empty string, giving "MemID=&amp;Size=M".
        ''' </summary>
        Public Sub __DataBind__control3(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As FormView = CType(target.BindingContainer, FormView)
            ' Page.Eval reads from the data item currently being bound, which is the FormView's
            ' single record from ObjectDataSource1.
            target.SetDataBoundString(0, HttpUtility.UrlEncode(Convert.ToString(MyBase.Eval("Parameter"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, HttpUtility.HtmlAttributeEncode(Convert.ToString(MyBase.Eval("Parameter"), CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control3()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' The FormView shows the member photo. It binds through DataSourceID to ObjectDataSource1,
        ''' which is resolved by ID in the same naming container, so the data source's ID must stay
        ''' "ObjectDataSource1".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlfmViewPassport() As FormView
            Dim ctrl As New FormView()
            fmViewPassport = ctrl
            ' The skin is applied before the explicit settings below, so CellPadding 0 and a
            ' zero-pixel border override any skin values.
            ctrl.ApplyStyleSheetSkin(Me)
            ' The item template builds the photo literal through __BuildControl__control2. Passing
            ' Nothing as the extract method means the template binds one-way only.
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2), Nothing)
            ctrl.ID = "fmViewPassport"
            ctrl.CellPadding = 0
            ctrl.BorderWidth = New Unit(0.0, UnitType.Pixel)
            ctrl.DataSourceID = "ObjectDataSource1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Panel wrapping the photo FormView with whitespace literals on both sides. It is rendered
        ''' as one unit at index 2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlpnlPassport() As Panel
            Dim ctrl As New Panel()
            pnlPassport = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "pnlPassport"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim formView As FormView = __BuildControlfmViewPassport()
            parser.AddParsedSubObject(formView)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The select parameter is named "parameter". It is taken from the hdnMemID control's Value
        ''' property and passed as a string, so the select call's argument follows whatever the
        ''' hidden field holds at binding time.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ControlParameter
            Dim param As New ControlParameter()
            param.ControlID = "hdnMemID"
            param.Name = "parameter"
            param.PropertyName = "Value"
            param.Type = TypeCode.String
            Return param
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As ParameterCollection)
            Dim param As ControlParameter = __BuildControl__control5()
            __ctrl.Add(param)
        End Sub

        ''' <summary>
        ''' Supplies the FormView by calling GetParameter on the type named in TypeName, passing the
        ''' single control parameter. It is rendered at index 3 of the main content.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlObjectDataSource1() As ObjectDataSource
            Dim ctrl As New ObjectDataSource()
            ObjectDataSource1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ObjectDataSource1"
            ctrl.SelectMethod = "GetParameter"
            ctrl.TypeName = "VelveRia.Classes.Utilities.GetUser"
            ctrl.OldValuesParameterFormatString = "original_{0}"
            __BuildControl__control4(ctrl.SelectParameters)
            Return ctrl
        End Function

        ''' <summary>
        ''' The labels below are blank here and are assigned to base-class fields so other code can
        ''' set their text. Each is rendered into its own captioned table row, at indices 4 through
        ''' 9.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblName() As Label
            Dim ctrl As New Label()
            lblName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblAddress() As Label
            Dim ctrl As New Label()
            lblAddress = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblAddress"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblCardNum() As Label
            Dim ctrl As New Label()
            lblCardNum = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblCardNum"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblClassification() As Label
            Dim ctrl As New Label()
            lblClassification = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblClassification"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblPhone() As Label
            Dim ctrl As New Label()
            lblPhone = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblPhone"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblEmail() As Label
            Dim ctrl As New Label()
            lblEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblEmail"
            Return ctrl
        End Function

        ''' <summary>
        ''' Empty placeholder assigned to plStats. Children added to it elsewhere appear at index
        ''' 10, beside the member table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlplStats() As PlaceHolder
            Dim ctrl As New PlaceHolder()
            plStats = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "plStats"
            Return ctrl
        End Function

        ''' <summary>
        ''' Barcode entry for checkout. It is rendered at index 11, just before the catalogue search
        ''' link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCheckBarCode() As TextBox
            Dim ctrl As New TextBox()
            txtCheckBarCode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtCheckBarCode"
            Return ctrl
        End Function

        ''' <summary>
        ''' The Check Out button posts back and raises Click, which is wired to btnCheckout_Click in
        ''' the base class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCheckout() As Button
            Dim ctrl As New Button()
            btnCheckout = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnCheckout"
            ctrl.Text = "Check Out"
            AddHandler ctrl.Click, AddressOf btnCheckout_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Columns of the checkout grid, each bound to a named field of the grid's data rows with a
        ''' percentage width. A field name must match a column in the bound data, or binding fails
        ''' for that column.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.DataField = "Checkout"
            field.HeaderText = "Checked Out"
            field.ItemStyle.Width = New Unit(10.0, UnitType.Percentage)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "Material"
            field.HeaderText = "Type"
            field.ItemStyle.Width = New Unit(5.0, UnitType.Percentage)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As BoundField
            Dim field As New BoundField()
            field.DataField = "Title"
            field.HeaderText = "Title"
            field.ItemStyle.Width = New Unit(50.0, UnitType.Percentage)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As BoundField
            Dim field As New BoundField()
            field.DataField = "Author"
            field.HeaderText = "Author"
            field.ItemStyle.Width = New Unit(20.0, UnitType.Percentage)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As BoundField
            Dim field As New BoundField()
            field.DataField = "BarcodeNm"
            field.HeaderText = "Barcode"
            field.ItemStyle.Width = New Unit(5.0, UnitType.Percentage)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim field As New BoundField()
            field.DataField = "DueDate"
            field.HeaderText = "Due Back"
            field.ItemStyle.Width = New Unit(10.0, UnitType.Percentage)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As BoundField
            Dim field As New BoundField()
            field.DataField = "DaysLate"
            field.HeaderText = "Late(Days)"
            field.ItemStyle.Width = New Unit(10.0, UnitType.Percentage)
            Return field
        End Function

        ''' <summary>
        ''' The renew link uses CommandName "Delete" so that a click raises the GridView's
        ''' RowDeleting event. checkOut_Renew handles that event, so renewal rides on the delete
        ''' command path.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnRenew"
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Renew Item"))
            Return ctrl
        End Function

        ''' <summary>
        ''' Item template for the Renewal column. It wraps the renew link in whitespace literals,
        ''' and each row gets its own link instance.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim link As LinkButton = __BuildControl__control16()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Template column with no bound data. Its content is entirely the renew link built per row
        ''' by __BuildControl__control15.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
            field.HeaderText = "Renewal"
            Return field
        End Function

        ''' <summary>
        ''' Adds the checkout columns in display order: checkout date, material, title, author,
        ''' barcode, due date, days late, then the renewal link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As DataControlFieldCollection)
            Dim checkoutField As BoundField = __BuildControl__control7()
            __ctrl.Add(checkoutField)
            Dim materialField As BoundField = __BuildControl__control8()
            __ctrl.Add(materialField)
            Dim titleField As BoundField = __BuildControl__control9()
            __ctrl.Add(titleField)
            Dim authorField As BoundField = __BuildControl__control10()
            __ctrl.Add(authorField)
            Dim barcodeField As BoundField = __BuildControl__control11()
            __ctrl.Add(barcodeField)
            Dim dueDateField As BoundField = __BuildControl__control12()
            __ctrl.Add(dueDateField)
            Dim daysLateField As BoundField = __BuildControl__control13()
            __ctrl.Add(daysLateField)
            Dim renewalField As TemplateField = __BuildControl__control14()
            __ctrl.Add(renewalField)
        End Sub

        ''' <summary>
        ''' Grid of the member's current checkouts. It shows EmptyDataText when zero rows are bound
        ''' and is rendered at index 13.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdCheckoutList() As GridView
            Dim grid As New GridView()
            grdCheckoutList = grid
            grid.TemplateControl = Me
            ' SkinID is set before ApplyStyleSheetSkin because the theme picks the skin by SkinID
            ' at the moment it is applied.
            grid.SkinID = "gvLibData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdCheckoutList"
            grid.AutoGenerateColumns = False
            ' The single key BarcodeNm is stored per row, so the RowDeleting handler can find the
            ' clicked row's barcode through DataKeys.
            Dim keyNames(0) As String
            keyNames(0) = "BarcodeNm"
            grid.DataKeyNames = keyNames
            grid.EmptyDataText = "No Bibliographies currently Checked Out"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            __BuildControl__control6(grid.Columns)
            ' Every Delete command from this grid, which here means the renew link, goes to
            ' checkOut_Renew.
            AddHandler grid.RowDeleting, AddressOf checkOut_Renew
            Return grid
        End Function

        ''' <summary>
        ''' Barcode entry for placing a hold. It is rendered at index 14.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHoldBarcode() As TextBox
            Dim ctrl As New TextBox()
            txtHoldBarcode = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtHoldBarcode"
            Return ctrl
        End Function

        ''' <summary>
        ''' The Hold button posts back and raises Click, which is wired to btnHold_Click in the base
        ''' class.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnHold() As Button
            Dim ctrl As New Button()
            btnHold = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnHold"
            ctrl.Text = "Hold"
            AddHandler ctrl.Click, AddressOf btnHold_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Hold grid columns carry no width settings, so their layout comes from the skin and the
        ''' content.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As BoundField
            Dim field As New BoundField()
            field.DataField = "PlacedHold"
            field.HeaderText = "Placed on Hold"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As BoundField
            Dim field As New BoundField()
            field.DataField = "Material"
            field.HeaderText = "Material"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As BoundField
            Dim field As New BoundField()
            field.DataField = "Title"
            field.HeaderText = "Title"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As BoundField
            Dim field As New BoundField()
            field.DataField = "BarcodeNm"
            field.HeaderText = "Barcode"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As BoundField
            Dim field As New BoundField()
            field.DataField = "Author"
            field.HeaderText = "Author"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As BoundField
            Dim field As New BoundField()
            field.DataField = "Status"
            field.HeaderText = "Status"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As BoundField
            Dim field As New BoundField()
            field.DataField = "DueDate"
            field.HeaderText = "Due Back"
            Return field
        End Function

        ''' <summary>
        ''' The client-side confirm must return true for the postback to happen. Cancelling the
        ''' dialog returns false and stops the click before RowDeleting is raised.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As LinkButton
            Dim ctrl As New LinkButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbtnRemove"
            ctrl.OnClientClick = "return confirm('Sure you want to Remove this Hold Request?')"
            ctrl.CommandName = "Delete"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Remove Hold"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim link As LinkButton = __BuildControl__control27()
            parser.AddParsedSubObject(link)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Template column labelled Function, holding the remove-hold link for each row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control26), Nothing)
            field.HeaderText = "Function"
            Return field
        End Function

        ''' <summary>
        ''' Adds the hold columns in display order: placed date, material, title, barcode, author,
        ''' status, due date, then the remove link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As DataControlFieldCollection)
            Dim placedHoldField As BoundField = __BuildControl__control18()
            __ctrl.Add(placedHoldField)
            Dim materialField As BoundField = __BuildControl__control19()
            __ctrl.Add(materialField)
            Dim titleField As BoundField = __BuildControl__control20()
            __ctrl.Add(titleField)
            Dim barcodeField As BoundField = __BuildControl__control21()
            __ctrl.Add(barcodeField)
            Dim authorField As BoundField = __BuildControl__control22()
            __ctrl.Add(authorField)
            Dim statusField As BoundField = __BuildControl__control23()
            __ctrl.Add(statusField)
            Dim dueDateField As BoundField = __BuildControl__control24()
            __ctrl.Add(dueDateField)
            Dim functionField As TemplateField = __BuildControl__control25()
            __ctrl.Add(functionField)
        End Sub

        ''' <summary>
        ''' Grid of the member's hold requests. It sets no EmptyDataText, so with zero rows it
        ''' renders nothing at index 16.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdHoldList() As GridView
            Dim grid As New GridView()
            grdHoldList = grid
            grid.TemplateControl = Me
            grid.SkinID = "gvLibData"
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "grdHoldList"
            grid.AutoGenerateColumns = False
            ' Dim keyNames(2) gives three keys. BibID, CopyID and HoldID are kept for every row
            ' and are available through DataKeys when a row's Delete command fires.
            Dim keyNames(2) As String
            keyNames(0) = "BibID"
            keyNames(1) = "CopyID"
            keyNames(2) = "HoldID"
            grid.DataKeyNames = keyNames
            __BuildControl__control17(grid.Columns)
            ' The remove link's Delete command is routed to removeHold.
            AddHandler grid.RowDeleting, AddressOf removeHold
            Return grid
        End Function

        ''' <summary>
        ''' Main content template. It adds 17 controls in a fixed order, which __RenderContent2
        ''' addresses by index. For example, index 13 is grdCheckoutList and index 16 is
        ''' grdHoldList, so inserting or reordering a control here shifts every later index.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim memIdField As HiddenField = __BuildControlhdnMemID()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(memIdField)
            Dim memTypeField As HiddenField = __BuildControlhdnMemType()
            parser.AddParsedSubObject(memTypeField)
            Dim passportPanel As Panel = __BuildControlpnlPassport()
            parser.AddParsedSubObject(passportPanel)
            Dim dataSource As ObjectDataSource = __BuildControlObjectDataSource1()
            parser.AddParsedSubObject(dataSource)
            Dim nameLabel As Label = __BuildControllblName()
            parser.AddParsedSubObject(nameLabel)
            Dim addressLabel As Label = __BuildControllblAddress()
            parser.AddParsedSubObject(addressLabel)
            Dim cardNumLabel As Label = __BuildControllblCardNum()
            parser.AddParsedSubObject(cardNumLabel)
            Dim classificationLabel As Label = __BuildControllblClassification()
            parser.AddParsedSubObject(classificationLabel)
            Dim phoneLabel As Label = __BuildControllblPhone()
            parser.AddParsedSubObject(phoneLabel)
            Dim emailLabel As Label = __BuildControllblEmail()
            parser.AddParsedSubObject(emailLabel)
            Dim statsHolder As PlaceHolder = __BuildControlplStats()
            parser.AddParsedSubObject(statsHolder)
            Dim checkBarcodeBox As TextBox = __BuildControltxtCheckBarCode()
            parser.AddParsedSubObject(checkBarcodeBox)
            Dim checkoutButton As Button = __BuildControlbtnCheckout()
            parser.AddParsedSubObject(checkoutButton)
            Dim checkoutGrid As GridView = __BuildControlgrdCheckoutList()
            parser.AddParsedSubObject(checkoutGrid)
            Dim holdBarcodeBox As TextBox = __BuildControltxtHoldBarcode()
            parser.AddParsedSubObject(holdBarcodeBox)
            Dim holdButton As Button = __BuildControlbtnHold()
            parser.AddParsedSubObject(holdButton)
            Dim holdGrid As GridView = __BuildControlgrdHoldList()
            parser.AddParsedSubObject(holdGrid)
            ' Replaces the container's default child rendering with __RenderContent2, which
            ' interleaves the static markup with the controls.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the main content as a script include, fixed markup, resource slices and controls
        ''' picked by position from the container.
        ''' </summary>
        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../../../Scripts/Scripts.js""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            ' Copies a fixed slice of the shared string resource between the two hidden fields and
            ' the photo panel. It relies on FrameworkInitialize having set the resource pointer.
            MyBase.WriteUTF8ResourceString(__w, 122765, 290, True)
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Name:</td>" & vbCrLf & "            <td>")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Address:</td>" & vbCrLf & "            <td>")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Card Number:</td>" & vbCrLf & "            <td>")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Classification:</td>" & vbCrLf & "            <td>")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Phone:</td>" & vbCrLf & "            <td>")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>Email Address:</td>" & vbCrLf & "            <td>")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write("</td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                ")
            parameterContainer.Controls(10).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 123055, 298, True)
            parameterContainer.Controls(11).RenderControl(__w)
            ' Search link placed right after the checkout barcode box. It opens a catalogue lookup
            ' in a popup through a javascript: URL.
            __w.Write("<a href=""javascript:popSecondaryLarge('/iCampus/iLibrary/Opac/Default.aspx?lookup=Y')"">Search</a>" & vbCrLf & "            ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "      </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    <p>Bibliographies Currently Checked Out: <a href=""javascript:popSecondary('/iCampus/iLibrary/iLibAdmin/Circulation/MemPrint.aspx?MbrID=")
            ' The member ID is URL-encoded, then JavaScript-string-encoded, then URL-encoded again
            ' before going into the javascript: href of the print link. It is read from hdnMemID
            ' at render time, so it reflects any change made during the request.
            __w.Write(HttpUtility.UrlEncode(HttpUtility.JavaScriptStringEncode(HttpUtility.UrlEncode(hdnMemID.Value))))
            __w.Write("')"">print checkouts</a></p>" & vbCrLf & "    ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    <table class=""libTable"">" & vbCrLf & "      <tr>" & vbCrLf & "        <th valign=""top"" align=""left"">" & vbCrLf & "          Place Hold:    </th>" & vbCrLf & "      </tr>" & vbCrLf & "      <tr>" & vbCrLf & "        <td class=""libTable"">" & vbCrLf & "          Barcode Number: " & vbCrLf & "            ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write("<a href=""javascript:popSecondaryLarge('/iCampus/iLibrary/Opac/Default.aspx?lookup=Y')"">Search</a>" & vbCrLf & "            ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "        </td>" & vbCrLf & "      </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    ")
            parameterContainer.Controls(16).RenderControl(__w)
            ' Closes the content div and writes an empty aside div, so the markup closes elements
            ' opened by the resource slices and the master.
            __w.Write(vbCrLf & "    </div>" & vbCrLf & "    <div id=""aside"">" & vbCrLf & "        " & vbCrLf & "    </div>" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Sets the master page and title, then registers the two content templates. The keys
        ''' "headContent" and "mainContent" must match ContentPlaceHolder IDs in the master, or the
        ''' content is not placed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_circulation_viewmem_aspx)
            __ctrl.MasterPageFile = "~/myLibrary/Lib.master"
            __ctrl.Title = "Untitled Page"
            ' Culture is initialized during tree building, before any data binding formats values.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The order matters. The resource pointer is set before the tree is built, because the
        ''' rendering path reads from it, and dependencies are attached after the tree exists.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so later reads of form or query values are checked for
            ' markup-like input.
            MyBase.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed constant as this page type's identifier for the framework.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1214915901
        End Function

        ''' <summary>
        ''' Hands the request to the base Page pipeline, which runs the full lifecycle, including
        ''' FrameworkInitialize and rendering.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

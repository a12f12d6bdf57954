' Builds the bibliography search page inside the Lib.master layout. It shows a search-by list
' (Title, Author, Subject), a 309-pixel search text box and a Search button, followed by a results
' grid. The constructor records the page path and fills the Shared string resource and dependency
' fields on first construction only. FrameworkInitialize builds the control tree, stores each form
' control and the grid in inherited fields, and wires the Search click to an inherited handler.
' Each grid row is built from templates at bind time: a running row number, a Title link to
' ViewBib.aspx carrying the row's BibID, then Author and Topic columns.
Option Strict On
Option Explicit On


Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_cataloging_searchbib_aspx
        Inherits Global.myLibrary_Cataloging_SearchBib

        ''' <summary>
        ''' Set to True after the first instance fills the two Shared fields below; every later
        ''' instance of this page reuses those values.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' String resource read once; FrameworkInitialize points each instance at it with offset 0.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Wrapped dependency list: the page, the master page, and the two code files listed in the
        ''' constructor.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/myLibrary/Cataloging/SearchBib.aspx"
            ' The guard makes resource loading and dependency wrapping happen once, with
            ' __initialized set only after both are stored.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Cataloging/SearchBib.aspx"
                dependencies(1) = "~/myLibrary/Lib.master"
                dependencies(2) = "~/myLibrary/Lib.master.vb"
                dependencies(3) = "~/myLibrary/Cataloging/SearchBib.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' The value is in seconds, about 347 days per request, and is applied on every
            ' construction.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' headContent receives only a line break.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Title is marked Selected, so it is the default search field on first load. The values
        ''' are the strings "0", "1" and "2", so SelectedValue gives "0" for Title.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Title"
            item.Selected = True
            item.Value = "0"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Author"
            item.Value = "1"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "Subject"
            item.Value = "2"
            Return item
        End Function

        ''' <summary>
        ''' Item order fixes the list indexes: Title is 0, Author is 1, Subject is 2, matching their
        ''' values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim titleItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control3()
            __ctrl.Add(titleItem)
            Dim authorItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control4()
            __ctrl.Add(authorItem)
            Dim subjectItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
            __ctrl.Add(subjectItem)
        End Sub

        ''' <summary>
        ''' Creates the search-by list, exposes it through dopSearchBy, then adds its three items.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldopSearchBy() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            Me.dopSearchBy = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "dopSearchBy"
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the search text box, exposed through txtSearchText, with a fixed pixel width
        ''' rather than a percentage.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchText() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtSearchText = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSearchText"
            ctrl.Width = New System.Web.UI.WebControls.Unit(309.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Search button and attaches btnSearchPh_Click, which the base page class
        ''' supplies.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearchPh() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            Me.btnSearchPh = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSearchPh"
            ctrl.Text = "Search"
            AddHandler ctrl.Click, AddressOf Me.btnSearchPh_Click
            Return ctrl
        End Function

        ''' <summary>
        ''' Row-number literal. Its two static strings surround one data-bound slot and render as
        ''' static 0, bound 0, static 1: a line break and indent, the number, then another line
        ''' break.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As System.Web.UI.DataBoundLiteralControl
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    ")
            ctrl.SetStaticString(1, vbCrLf & "                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control9
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs as each row's template binds. BindingContainer is the grid row, whose DataItemIndex
        ''' is zero-based, so adding 1 numbers rows from 1; the item at index 4 shows 5. The cast
        ''' requires the literal to sit in a container that implements IDataItemContainer.
        ''' </summary>
        Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Item template for the No. column; it holds only the row-number literal.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
            Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control9()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' Bindable template with no extract method, so the No. column contributes no values when
        ''' the grid collects a row's values.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
            field.HeaderText = "No."
            Return field
        End Function

        ''' <summary>
        ''' Opening of the title link. The data-bound slot sits between the href prefix and the
        ''' closing quote and bracket, so a row with BibID 42 gets a link whose href is
        ''' ViewBib.aspx?BibID=42.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As System.Web.UI.DataBoundLiteralControl
            Dim ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                    <a href=""ViewBib.aspx?BibID=")
            ctrl.SetStaticString(1, """>" & vbCrLf & "                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control12
            Return ctrl
        End Function

        ''' <summary>
        ''' Reads BibID from the row's data item by name through DataBinder.Eval and converts it
        ''' with the current culture; Eval throws if the item has no BibID property or column.
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.UI.DataBinder.Eval(container.DataItem, "BibID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Every row's label has the ID Label1. That is unique within each row's naming container,
        ''' and the extract method finds the label by that ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.Label
            Dim ctrl As New System.Web.UI.WebControls.Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Label1"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return ctrl
        End Function

        ''' <summary>
        ''' Sets the label to the row's Title through the page's Eval, which reads the data item
        ''' currently being bound. If that item is Nothing, the label text is left unchanged.
        ''' </summary>
        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
            Dim container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
            If Me.Page.GetDataItem() IsNot Nothing Then
                target.Text = System.Convert.ToString(Me.Eval("Title"), System.Globalization.CultureInfo.CurrentCulture)
            End If
        End Sub

        ''' <summary>
        ''' Item template for the Title column, added in rendering order: link start, title label,
        ''' then the closing anchor tag.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
            Dim linkStart As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control12()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(linkStart)
            Dim titleLabel As System.Web.UI.WebControls.Label = Me.__BuildControl__control13()
            parser.AddParsedSubObject(titleLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    </a>" & vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Two-way extraction for the Title column. It looks up Label1 in the given container and
        ''' returns the label text under the key Title. If the label is not found, it returns an
        ''' empty dictionary rather than throwing. The grid calls this when gathering a row's
        ''' values, for example on update or delete.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Function __ExtractValues__control11(ByVal __container As System.Web.UI.Control) As System.Collections.Specialized.IOrderedDictionary
            Dim titleLabel As System.Web.UI.WebControls.Label = CType(__container.FindControl("Label1"), System.Web.UI.WebControls.Label)
            Dim values As New System.Collections.Specialized.OrderedDictionary()
            If titleLabel IsNot Nothing Then
                values("Title") = titleLabel.Text
            End If
            Return values
        End Function

        ''' <summary>
        ''' Pairs the build and extract methods, so the Title column both renders the link and
        ''' reports its Title value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.TemplateField
            Dim field As New System.Web.UI.WebControls.TemplateField()
            field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control11), New System.Web.UI.ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control11))
            field.HeaderText = "Title"
            Return field
        End Function

        ''' <summary>
        ''' Author and Topic come straight from the data fields of those names; binding fails if
        ''' either is absent.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Author"
            field.HeaderText = "Author"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.WebControls.BoundField
            Dim field As New System.Web.UI.WebControls.BoundField()
            field.DataField = "Topic"
            field.HeaderText = "Topic"
            Return field
        End Function

        ''' <summary>
        ''' Column order is No., Title, Author, Topic, following the order of these Add calls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
            Dim numberField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control7()
            __ctrl.Add(numberField)
            Dim titleField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control10()
            __ctrl.Add(titleField)
            Dim authorField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control14()
            __ctrl.Add(authorField)
            Dim topicField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control15()
            __ctrl.Add(topicField)
        End Sub

        ''' <summary>
        ''' Builds the results grid with skin gvLibData, set before the skin is applied. With
        ''' AutoGenerateColumns off, only the four columns above render. No EmptyDataText is set, so
        ''' binding an empty result renders no rows and no message.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlgrdBibs() As System.Web.UI.WebControls.GridView
            Dim ctrl As New System.Web.UI.WebControls.GridView()
            Me.grdBibs = ctrl
            ctrl.TemplateControl = Me
            ctrl.SkinID = "gvLibData"
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "grdBibs"
            ctrl.AutoGenerateColumns = False
            ' BibID is the only data key, so DataKeys(row).Value yields each row's BibID to the
            ' page's code.
            Dim keys(0) As String
            keys(0) = "BibID"
            ctrl.DataKeyNames = keys
            Me.__BuildControl__control6(ctrl.Columns)
            Return ctrl
        End Function

        ''' <summary>
        ''' Lays out mainContent as a three-cell row holding the search-by list, text box and
        ''' button, then a spacer paragraph and the grid. The order of these calls is the rendered
        ''' order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <table>" & vbCrLf & "        <tr>" & vbCrLf & "            <th colspan=""3"">Search Bibliography By Search Phrase</th>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim searchBy As System.Web.UI.WebControls.DropDownList = Me.__BuildControldopSearchBy()
            parser.AddParsedSubObject(searchBy)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim searchText As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtSearchText()
            parser.AddParsedSubObject(searchText)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim searchButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSearchPh()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim grid As System.Web.UI.WebControls.GridView = Me.__BuildControlgrdBibs()
            parser.AddParsedSubObject(grid)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page, then registers the two content templates by name; headContent and
        ''' mainContent must match content placeholders in Lib.master.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As mylibrary_cataloging_searchbib_aspx)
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
        ''' The order matters: the string resource pointer is set before the tree is built, the
        ''' dependencies are added afterwards, and input validation is enabled last, so later reads
        ''' of form or query values are checked.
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
        ''' Fixed value the framework uses to identify this page type, for example when checking
        ''' view state.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -746829950
        End Function

        ''' <summary>
        ''' Hands the request unchanged to the base page's processing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

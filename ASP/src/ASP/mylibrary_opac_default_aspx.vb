' Builds the catalogue search page's control tree at run time. The head holds a script reference.
' The main area holds a search-by drop-down, a text box, a search button and a DataList of
' matching titles. FrameworkInitialize calls BuildControlTree, which registers head and main
' content templates for the master page. The main template builds the search controls and the
' result list, and each list item nests a Repeater of copies. Assigning dopSearchBy,
' txtSearchText, btnSearchPh and dlBibs hands the built controls to the myLibrary_Opac_Default
' handlers. Data-binding handlers fill each literal from the current data item using that class's
' lookup functions.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class mylibrary_opac_default_aspx
        Inherits myLibrary_Opac_Default

        ''' <summary>
        ''' Shared across instances, so the dependency list is built only by the first instance
        ''' constructed in the application domain, and later instances reuse fileDependencies.
        ''' </summary>
        Private Shared initialized As Boolean
        Private Shared stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four page, master and code-file paths, built once and registered
        ''' with every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared fileDependencies As Object

        Public Sub New()
            Me.AppRelativeVirtualPath = "~/myLibrary/Opac/Default.aspx"
            If Not initialized Then
                stringResource = Nothing
                Dim dependencies(3) As String
                dependencies(0) = "~/myLibrary/Opac/Default.aspx"
                dependencies(1) = "~/myLibrary/Opac/opa.master"
                dependencies(2) = "~/myLibrary/Opac/opa.master.vb"
                dependencies(3) = "~/myLibrary/Opac/Default.aspx.vb"
                fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
            ' Runs on every construction, not only the first; ScriptTimeout is measured in
            ' seconds.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' The script path is relative to the page URL, so from ~/myLibrary/Opac/Default.aspx it
        ''' resolves to ~/Scripts/Scripts.js.
        ''' </summary>
        Private Sub BuildHeadContent(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script src=""../../Scripts/Scripts.js"" type=""text/javascript""></script>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' searchBib compares against these value strings: "0" selects a title search. Selected
        ''' makes Title the default choice on first render.
        ''' </summary>
        Private Function BuildTitleItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Title"
            item.Selected = True
            item.Value = "0"
            Return item
        End Function

        Private Function BuildAuthorItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Author"
            item.Value = "1"
            Return item
        End Function

        Private Function BuildSubjectItem() As ListItem
            Dim item As New ListItem()
            item.Text = "Subject"
            item.Value = "2"
            Return item
        End Function

        ''' <summary>
        ''' Adding in this order fixes both the display order and the values: Title, Author and
        ''' Subject carry 0, 1 and 2.
        ''' </summary>
        Private Sub BuildSearchByItems(ByVal items As ListItemCollection)
            Dim titleItem As ListItem = BuildTitleItem()
            items.Add(titleItem)
            Dim authorItem As ListItem = BuildAuthorItem()
            items.Add(authorItem)
            Dim subjectItem As ListItem = BuildSubjectItem()
            items.Add(subjectItem)
        End Sub

        Private Function BuildSearchBy() As DropDownList
            Dim list As New DropDownList()
            ' This field assignment is what lets btnSearchPh_Click read SelectedValue from this
            ' instance.
            dopSearchBy = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dopSearchBy"
            BuildSearchByItems(list.Items)
            Return list
        End Function

        Private Function BuildSearchText() As TextBox
            Dim box As New TextBox()
            txtSearchText = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSearchText"
            box.Width = New Unit(309.0, UnitType.Pixel)
            Return box
        End Function

        Private Function BuildSearchButton() As Button
            Dim btn As New Button()
            btnSearchPh = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSearchPh"
            btn.Text = "Search"
            ' With a validation group set, clicking this button runs only validators in the
            ' SearchPhrase group.
            btn.ValidationGroup = "SearchPhrase"
            AddHandler btn.Click, AddressOf btnSearchPh_Click
            Return btn
        End Function

        Private Function BuildBibLiteral() As DataBoundLiteralControl
            ' Nine static strings and eight bound strings render alternately: static 0, bound 0,
            ' static 1, and so on up to bound 7 and static 8. Slots 6 and 7 are single spaces, so
            ' call-number parts "QA76", ".73" and "V5" print as "QA76 .73 V5" followed by the
            ' space that starts static 8.
            Dim literal As New DataBoundLiteralControl(9, 8)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "            <table class=""admintable"" width=""100%"" border=""1"">" & vbCrLf &
                "                <tr>" & vbCrLf &
                "                    <td>" & vbCrLf &
                "                        <table class=""adminlist"" border=""0"">" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td rowspan=""8"" valign=""top"">" & vbCrLf &
                "                                    " & vbCrLf &
                "                                    " & vbCrLf &
                "                                    1." & vbCrLf &
                "                                </td>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                    Title: ")
            literal.SetStaticString(1, vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                    Author: ")
            literal.SetStaticString(2, vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                    Topic: ")
            literal.SetStaticString(3, vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                    Material: ")
            literal.SetStaticString(4, vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                    Collection: ")
            literal.SetStaticString(5, vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                    Call Number: ")
            literal.SetStaticString(6, " ")
            literal.SetStaticString(7, " ")
            ' Static 8 ends by opening a table cell and leaves it open; BuildBibItem renders the
            ' copy repeater inside it and then closes it.
            literal.SetStaticString(8, " " & vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td colspan=""2"">" & vbCrLf &
                "                                ")
            ' Fires when the enclosing DataList item data-binds, which is after BuildBibItem has
            ' added this literal to the item.
            AddHandler literal.DataBinding, AddressOf BindBibLiteral
            Return literal
        End Function

        ''' <summary>
        ''' Fills the eight bound slots in the order the static strings expect: title, author,
        ''' topic, material, collection, then three call-number parts. Eval is called on the page,
        ''' so it reads whatever data item is current in the binding context, here the Biblio being
        ''' bound. MediaID and CollectID must evaluate to a String or Nothing, because DirectCast
        ''' does no conversion.
        ''' </summary>
        Public Sub BindBibLiteral(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As DataListItem = CType(literal.BindingContainer, DataListItem)
            literal.SetDataBoundString(0, Convert.ToString(Me.Eval("Title"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Me.Eval("Author"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(Me.Eval("Topic"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(3, Convert.ToString(materialType(DirectCast(Me.Eval("MediaID"), String)), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(4, Convert.ToString(collectionType(DirectCast(Me.Eval("CollectID"), String)), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(5, Convert.ToString(Me.Eval("CallNmbr1"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(6, Convert.ToString(Me.Eval("CallNmbr2"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(7, Convert.ToString(Me.Eval("CallNmbr3"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        Private Function BuildCopyLiteral() As DataBoundLiteralControl
            ' Five static and four bound strings alternate. Bound slots 0 to 2 all receive the
            ' same barcode, so it shows as text and is also the third argument of both
            ' returnLookup links; slot 3 is the status text.
            Dim literal As New DataBoundLiteralControl(5, 4)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                        <table class=""adminlist"">" & vbCrLf &
                "                                            <tr>" & vbCrLf &
                "                                                <td>" & vbCrLf &
                "                                                    Copy Barcode: ")
            literal.SetStaticString(1, vbCrLf & "                                                    " & vbCrLf &
                "                                                </td>" & vbCrLf &
                "                                                <td>" & vbCrLf &
                "                                                    <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtCheckBarCode','")
            literal.SetStaticString(2, "')"">" & vbCrLf &
                "                                                        Check out/in" & vbCrLf &
                "                                                    </a>" & vbCrLf &
                "                                                </td>" & vbCrLf &
                "                                                <td>" & vbCrLf &
                "                                                    <a href=""javascript:returnLookup('aspnetForm','ctl00_mainContent_txtHoldBarcode','")
            literal.SetStaticString(3, "')"">" & vbCrLf &
                "                                                        Hold" & vbCrLf &
                "                                                    </a>" & vbCrLf &
                "                                                </td>" & vbCrLf &
                "                                                <td>" & vbCrLf &
                "                                                    Status: ")
            literal.SetStaticString(4, vbCrLf & "                                                </td>" & vbCrLf &
                "                                            </tr>" & vbCrLf &
                "                                        </table>" & vbCrLf &
                "                                    ")
            AddHandler literal.DataBinding, AddressOf BindCopyLiteral
            Return literal
        End Function

        ''' <summary>
        ''' Eval reads the BiblioCopy the repeater is currently binding. StatusCode goes through
        ''' DirectCast, so it must be a String or Nothing, and statusType does not catch errors.
        ''' </summary>
        Public Sub BindCopyLiteral(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(Me.Eval("BarcodeNm"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Me.Eval("BarcodeNm"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(Me.Eval("BarcodeNm"), System.Globalization.CultureInfo.CurrentCulture))
            literal.SetDataBoundString(3, Convert.ToString(statusType(DirectCast(Me.Eval("StatusCode"), String)), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Template callback: every repeater item gets its own fresh copy literal.
        ''' </summary>
        Private Sub BuildCopyItem(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = BuildCopyLiteral()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' No field is assigned here. dlBibs_CreateItem finds each instance by the ID repCopyDetail
        ''' inside its DataList item, so the ID must match that lookup.
        ''' </summary>
        Private Function BuildCopyRepeater() As Repeater
            Dim rep As New Repeater()
            rep.TemplateControl = Me
            rep.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildCopyItem))
            rep.ID = "repCopyDetail"
            Return rep
        End Function

        ''' <summary>
        ''' Order matters: the bib literal opens a cell, the repeater renders inside that cell, and
        ''' the trailing literal closes the cell, rows and both tables the bib literal opened.
        ''' </summary>
        Private Sub BuildBibItem(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = BuildBibLiteral()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Dim rep As Repeater = BuildCopyRepeater()
            parser.AddParsedSubObject(rep)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                        </table>" & vbCrLf &
                "                    </td>" & vbCrLf &
                "                </tr>" & vbCrLf &
                "            </table>" & vbCrLf &
                "        "))
        End Sub

        Private Function BuildBibList() As DataList
            Dim list As New DataList()
            dlBibs = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            ' Each DataList item runs BuildBibItem, so every result gets its own bib literal and
            ' copy repeater.
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildBibItem))
            list.ID = "dlBibs"
            ' DataKeyField makes DataKeys hold each item's BibID, which dlBibs_CreateItem reads by
            ' item index to fetch that title's copies.
            list.DataKeyField = "BibID"
            AddHandler list.ItemCreated, AddressOf dlBibs_CreateItem
            Return list
        End Function

        Private Sub BuildMainContent(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            ' Markup from the page's string resource comes before the drop-down. Each later
            ' literal closes one cell and opens the next, so the call order sets the search
            ' table's layout.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(74144, 462, True))
            Dim searchBy As DropDownList = BuildSearchBy()
            parser.AddParsedSubObject(searchBy)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim searchText As TextBox = BuildSearchText()
            parser.AddParsedSubObject(searchText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
            Dim searchButton As Button = BuildSearchButton()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "    <p>&nbsp;</p>" & vbCrLf & "    "))
            Dim bibList As DataList = BuildBibList()
            parser.AddParsedSubObject(bibList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        Private Sub BuildControlTree(ByVal ctrl As mylibrary_opac_default_aspx)
            ctrl.MasterPageFile = "~/myLibrary/Opac/opa.master"
            ctrl.Title = "Untitled Page"
            Me.InitializeCulture()
            ' The placeholder names headContent and mainContent must match content placeholders in
            ' the master page for these templates to be used.
            Me.AddContentTemplate("headContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildHeadContent)))
            Me.AddContentTemplate("mainContent", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf BuildMainContent)))
            Dim parser As IParserAccessor = ctrl
            ' The two literals added straight to the page are whitespace only.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        ''' <summary>
        ''' The base initialization and the string resource pointer come before the tree is built.
        ''' Dependencies are registered after it. ValidateInput switches on request validation, so
        ''' form values are checked when they are first read.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(stringResource, 0)
            BuildControlTree(Me)
            Me.AddWrappedFileDependencies(fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        Public Overrides Function GetTypeHashCode() As Integer
            Return 982934735
        End Function

        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

' Shows one bibliographic record, chosen by the BibID query value, as labels, then builds HTML
' tables of its copies and its tag and subfield data and adds them as literal controls. The BibID
' is kept in a hidden field and reused, URL-encoded, in every action link, so each linked page
' gets the same record key.
Imports System.Web.UI
Imports VelveRia.Classes.Data.Library

Partial Public Class myLibrary_Cataloging_ViewBib
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        hdnBibID.Value = Request.QueryString("BibID")
        Dim bib As Biblio = Biblio.Get(hdnBibID.Value)
        lblMatType.Text = MediaTypes.Get(bib.MediaID).Description
        lblCollection.Text = Collections.Get(bib.CollectID).Description
        lblCallNum.Text = bib.CallNmbr1 & " " & bib.CallNmbr2 & " " & bib.CallNmbr3
        lblTitle.Text = bib.Title
        lblTitleRem.Text = bib.TitleRemainder
        lblPersName.Text = bib.Author
        lblStmtRes.Text = bib.ResStmt
        ' OpacFlg is nullable; no value shows as No, like False.
        lblOpac.Text = If(bib.OpacFlg.GetValueOrDefault, "Yes", "No")
        ' Encoded once and reused in all record and copy links, so a BibID of "12 A" becomes
        ' "12+A" in each.
        Dim bibID As String = HttpUtility.UrlEncode(hdnBibID.Value)
        hypAdd.NavigateUrl = "Biblio_Copy.aspx?BibID=" & bibID
        hypEdit.NavigateUrl = "Biblio_Add.aspx?BibID=" & bibID
        hypDel.NavigateUrl = "Biblio_del.aspx?BibID=" & bibID

        ' The copies, each with its edit and delete pages.
        Dim copy As New BiblioCopy
        ' The search takes this object as its criteria, and BibID is the only value set on it.
        copy.BibID = hdnBibID.Value
        Dim html As New System.Text.StringBuilder("<table class=""libTable""><tr><th>Barcode</th><th>Description</th><th>Status</th><th>Due Back</th><th></th><th></th></tr>")
        For Each c As BiblioCopy In BiblioCopy.Search(copy)
            ' Each value is URL-encoded here, then the whole query is attribute-encoded in the
            ' href, so its & separators are written as &amp; and read back as & by the browser.
            Dim query As String = "?BCode=" & HttpUtility.UrlEncode(c.BarcodeNm) & "&BibID=" & bibID & "&Copyid=" & c.CopyID
            html.Append("<tr><td>" & HttpUtility.HtmlEncode(c.BarcodeNm) & "</td><td>" & HttpUtility.HtmlEncode(c.CopyDesc) & "</td><td>" & HttpUtility.HtmlEncode(c.StatusCode) & "</td><td>" & c.DueBackDate & "</td>" _
                        & "<td><a href=""Bibliocopy_edit.aspx" & HttpUtility.HtmlAttributeEncode(query) & """>Edit</a></td><td><a href=""Bibliocopy_del.aspx" & HttpUtility.HtmlAttributeEncode(query) & """>Delete</a></td></tr>")
        Next
        ' The table is closed after the loop, so a record with no copies still shows a header-only
        ' table.
        plCopies.Controls.Add(New LiteralControl(html.Append("</table>").ToString))

        ' The other bibliography fields, by tag and subfield.
        Dim field As New BiblioField
        field.BibID = hdnBibID.Value
        html = New System.Text.StringBuilder("<table class=""libTable""><tr><th>Tag</th><th>Subfield</th><th>Data</th></tr>")
        For Each f As BiblioField In BiblioField.Search(field)
            html.Append("<tr><td>" & f.Tag & "</td><td>" & HttpUtility.HtmlEncode(f.SubField) & "</td><td>" & HttpUtility.HtmlEncode(f.FieldData) & "</td></tr>")
        Next
        plBibData.Controls.Add(New LiteralControl(html.Append("</table>").ToString))
    End Sub

End Class

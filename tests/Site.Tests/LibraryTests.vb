' Exercises the library's circulation, setup, cataloguing and permission pages through a signed-in
' administrator browser. Each test seeds its own members, materials, collections, copies or users
' under a fresh time-based key and deletes them in a Finally block. Link buttons are fired by
' taking their generated name from the page's __doPostBack call and posting it back. Edit links
' are read from a list page and HTML-decoded before they are fetched.
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>The library's circulation desk, through the member page.</summary>
<Collection("Site")>
Public Class LibraryTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub RenewalMovesTheCopysDueDate()
        Dim id As String = "LR" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The copy is checked out to the seeded member, with a due date long past, so a renewal
        ' has to move it.
        site.Sql("insert into ilibrary.members (memberid, membertype, firstname, lastname) values (@p0, 'Students', 'Yaw', 'Boateng');" &
                 "insert into ilibrary.biblio (bibid, mediaid, collectid, title) values (@p0, 'BK', 'GEN', 'Anowa');" &
                 "insert into ilibrary.bibliocopy (barcodenm, bibid, copyid, statuscode, statusbegindate, duebackdate, memberid) values (@p0, @p0, 1, 'out', '2020-01-01', '2020-01-15', @p0)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myLibrary/Circulation/ViewMem.aspx?MemID=" & id)
            ' The Renew link posts back through __doPostBack, which names it in the form's __EVENTTARGET.
            Dim renew As String = Regex.Match(page.Body, "__doPostBack\((?:'|&#39;)([^'&]*lbtnRenew)").Groups(1).Value
            b.PostBack(page, renew, New Dictionary(Of String, String))
            ' The new due date is expected to be today plus fourteen days. Only the date part is
            ' compared, so any stored time of day does not matter.
            Assert.Equal(Date.Today.AddDays(14), CDate(site.Sql("select duebackdate from ilibrary.bibliocopy where barcodenm = @p0", id).Rows(0)(0)).Date)
        Finally
            ' Status history is deleted first, because the renewal may have added rows for the
            ' title.
            site.Sql("delete from ilibrary.bibliostatus_hist where bibid = @p0; delete from ilibrary.bibliocopy where barcodenm = @p0;" &
                     "delete from ilibrary.biblio where bibid = @p0; delete from ilibrary.members where memberid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub LimitsTableCountsTheMembersCopiesOfEachMaterial()
        Dim id As String = "LM" & DateTime.Now.Ticks.ToString().Substring(10)
        ' Collection A has two copies checked out to the member and collection B has one, and both
        ' allow Students five checkouts. The barcodes of A are its id with 1 and 2 added, and the
        ' barcode of B is its id alone.
        site.Sql("insert into ilibrary.members (memberid, membertype, firstname, lastname) values (@p0, 'Students', 'Yaw', 'Boateng');" &
                 "insert into ilibrary.collections (collectid, description, default_flg, daysdue, dayfine) values (@p1, 'Two ' || @p0, false, 14, 0), (@p2, 'One ' || @p0, false, 14, 0);" &
                 "insert into ilibrary.checkoutpriv (checkid, typeid, chklimit, renlimit) values ('Students', @p1, 5, 2), ('Students', @p2, 5, 2);" &
                 "insert into ilibrary.biblio (bibid, mediaid, collectid, title) values (@p1, 'BK', @p1, 'Anowa'), (@p2, 'BK', @p2, 'Dilemma');" &
                 "insert into ilibrary.bibliocopy (barcodenm, bibid, copyid, statuscode, memberid) values (@p1 || '1', @p1, 1, 'out', @p0), (@p1 || '2', @p1, 2, 'out', @p0), (@p2, @p2, 1, 'out', @p0)",
                 id, "A" & id, "B" & id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' Hold with no barcode asks for one and draws the limits table.
            Dim page As Answer = b.Post(b.Get("/myLibrary/Circulation/ViewMem.aspx?MemID=" & id), New Dictionary(Of String, String) From {{"btnHold", "Hold"}})
            ' Each pattern ties a collection's description cell to the count cell next to it, so
            ' it checks the count for that collection and not just anywhere in the table.
            Assert.Matches("Two " & id & "</span></td><td><span[^>]*>2<", page.Body)
            Assert.Matches("One " & id & "</span></td><td><span[^>]*>1<", page.Body)
        Finally
            ' Copies are deleted before their titles, and titles before the privileges,
            ' collections and member they point to.
            site.Sql("delete from ilibrary.bibliocopy where memberid = @p0; delete from ilibrary.biblio where bibid in (@p1, @p2);" &
                     "delete from ilibrary.checkoutpriv where typeid in (@p1, @p2); delete from ilibrary.collections where collectid in (@p1, @p2);" &
                     "delete from ilibrary.members where memberid = @p0", id, "A" & id, "B" & id)
        End Try
    End Sub

    <Fact>
    Public Sub CheckoutPrivilegeEditShowsAndSavesTheListedPair()
        Dim id As String = "LC" & DateTime.Now.Ticks.ToString().Substring(10)
        ' This privilege row pairs member type id in checkid with material type "M" & id in
        ' typeid. The two descriptions let the edit page be checked for both.
        site.Sql("insert into ilibrary.membertypes (typeid, description, maxfines, default_flg) values (@p0, @p2, 0, false);" &
                 "insert into ilibrary.mediatypes (mediaid, description, default_flg) values (@p1, @p3, false);" &
                 "insert into ilibrary.checkoutpriv (checkid, typeid, chklimit, renlimit) values (@p0, @p1, 3, 2)", id, "M" & id, "Staff " & id, "Tape " & id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' The edit link as the privilege list writes it for that member type and material type.
            Dim link As String = Regex.Match(b.Get("/myLibrary/Setups/CheckoutPriv_List.aspx").Body, "CheckoutEdit\.aspx\?[^""]*M" & id & "[^""]*").Value
            ' HtmlDecode turns each &amp; between the query parameters back into &, so the request
            ' carries both keys.
            Dim edit As Answer = b.Get("/myLibrary/Setups/" & WebUtility.HtmlDecode(link))
            Assert.Equal(200, edit.Status)
            Assert.Contains("Staff " & id, edit.Body)
            Assert.Contains("Tape " & id, edit.Body)
            ' The checkout-limit box must show the stored 3. The pattern expects the value
            ' attribute before the name that ends in $txtChkLimit.
            Assert.Matches("<input [^>]*value=""3""[^>]*\$txtChkLimit""", edit.Body)
            Dim saved As Answer = b.Post(edit, New Dictionary(Of String, String) From {{"txtChkLimit", "5"}, {"txtRenLimit", "2"}, {"btnSubmit", "Save"}})
            ' After the save, the page must redirect back to the privilege list.
            Assert.Equal("/myLibrary/Setups/CheckoutPriv_List.aspx", saved.LocationPath)
            ' The limit is read back for the same pair the edit link named.
            Assert.Equal(5, CInt(site.Sql("select chklimit from ilibrary.checkoutpriv where checkid = @p0 and typeid = @p1", id, "M" & id).Rows(0)(0)))
        Finally
            site.Sql("delete from ilibrary.checkoutpriv where checkid = @p0; delete from ilibrary.mediatypes where mediaid = @p1;" &
                     "delete from ilibrary.membertypes where typeid = @p0", id, "M" & id)
        End Try
    End Sub

    <Fact>
    Public Sub CheckedOutCopyOpensForEditing()
        Dim id As String = "LE" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The copy is marked out but has no member, so the edit page must open a checked-out copy
        ' without a borrower.
        site.Sql("insert into ilibrary.biblio (bibid, mediaid, collectid, title) values (@p0, 'BK', 'GEN', 'Anowa');" &
                 "insert into ilibrary.bibliocopy (barcodenm, bibid, copyid, statuscode, statusbegindate) values (@p0, @p0, 1, 'out', '2020-01-01')", id)
        Try
            Dim edit As Answer = site.SignedIn(site.AdminID, "Administrator").Get("/myLibrary/Cataloging/Bibliocopy_edit.aspx?BCode=" & id & "&BibID=" & id)
            Assert.Equal(200, edit.Status)
            ' The copy's status code must be shown as a form value.
            Assert.Contains("value=""out""", edit.Body)
        Finally
            site.Sql("delete from ilibrary.bibliocopy where barcodenm = @p0; delete from ilibrary.biblio where bibid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub EditingABibliographyKeepsItsCreationDate()
        Dim id As String = "LE" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The title is stored with a creation date well in the past, so any date the save wrote
        ' would differ from it.
        site.Sql("insert into ilibrary.biblio (bibid, createdate, mediaid, collectid, callnmbr1, author, title) values (@p0, '2020-01-01', 'BK', 'GEN', '823', 'Ama Ata Aidoo', 'Anowa')", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myLibrary/Cataloging/Biblio_Add.aspx?BibID=" & id)
            Dim saved As Answer = b.Post(page, New Dictionary(Of String, String) From {
                {"dopMaterialType", "BK"}, {"dopCollection", "GEN"}, {"txtCallNum1", "823"}, {"txtPersName", "Ama Ata Aidoo"},
                {"txtTitle", "Anowa"}, {"btnSubmit", "Submit"}})
            ' A successful submit redirects to the title's view page.
            Assert.Equal("/myLibrary/Cataloging/ViewBib.aspx?BibID=" & id, saved.LocationPath)
            Assert.Equal(New Date(2020, 1, 1), CDate(site.Sql("select createdate from ilibrary.biblio where bibid = @p0", id).Rows(0)(0)))
        Finally
            ' Field rows the save may have written are deleted before the title.
            site.Sql("delete from ilibrary.bibliofield where bibid = @p0; delete from ilibrary.biblio where bibid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub PermissionPageShowsALockedOutUserWithoutLibraryRightsAsSuspended()
        Dim id As String = "LP" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The user is locked out and has no library permission rows.
        site.Sql("insert into velveria.users (userid, schoolid, username, islockedout) values (@p0, 'SCH01', @p0, true)", id)
        Try
            Dim page As Answer = site.SignedIn(site.AdminID, "Administrator").Get("/myLibrary/Users/Permission.aspx?UserID=" & id)
            Assert.Equal(200, page.Status)
            ' The lookahead finds the input whose name ends in $chkSuspend, whatever the order of
            ' its attributes. The rest of the pattern needs it to be checked.
            Assert.Matches("<input (?=[^>]*\$chkSuspend"")[^>]*checked=""checked""", page.Body)
        Finally
            site.Sql("delete from velveria.users where userid = @p0", id)
        End Try
    End Sub
End Class

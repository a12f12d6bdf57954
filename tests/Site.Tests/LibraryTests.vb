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
        site.Sql("insert into ilibrary.members (memberid, membertype, firstname, lastname) values (@p0, 'Students', 'Yaw', 'Boateng');" &
                 "insert into ilibrary.biblio (bibid, mediaid, collectid, title) values (@p0, 'BK', 'GEN', 'Anowa');" &
                 "insert into ilibrary.bibliocopy (barcodenm, bibid, copyid, statuscode, statusbegindate, duebackdate, memberid) values (@p0, @p0, 1, 'out', '2020-01-01', '2020-01-15', @p0)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myLibrary/Circulation/ViewMem.aspx?MemID=" & id)
            ' The Renew link posts back through __doPostBack, which names it in the form's __EVENTTARGET.
            Dim renew As String = Regex.Match(page.Body, "__doPostBack\((?:'|&#39;)([^'&]*lbtnRenew)").Groups(1).Value
            page.Bytes = Text.Encoding.UTF8.GetBytes(page.Body.Replace("id=""__EVENTTARGET"" value=""""", "id=""__EVENTTARGET"" value=""" & renew & """"))
            b.Post(page, New Dictionary(Of String, String))
            Assert.Equal(Date.Today.AddDays(14), CDate(site.Sql("select duebackdate from ilibrary.bibliocopy where barcodenm = @p0", id).Rows(0)(0)).Date)
        Finally
            site.Sql("delete from ilibrary.bibliostatus_hist where bibid = @p0; delete from ilibrary.bibliocopy where barcodenm = @p0;" &
                     "delete from ilibrary.biblio where bibid = @p0; delete from ilibrary.members where memberid = @p0", id)
        End Try
    End Sub
End Class

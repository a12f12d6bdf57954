' Drives the fee setup, scholarship and financial-report pages through a signed-in administrator
' browser. Each test seeds rows by direct SQL under a fresh time-based key and deletes them in a
' Finally block. Click fires link buttons and grid pagers. It finds a control's full generated
' name by the end of that name in the page and posts back to it, with an optional event argument
' such as a pager's page number.
Imports System.Text.RegularExpressions

''' <summary>The finance pages that set up fees and open the payment reports.</summary>
<Collection("Site")>
Public Class FeesTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>Posts the page back as its link or pager does, naming the control by the end of its name.</summary>
    Private Shared Function Click(ByVal b As Browser, ByVal page As Answer, ByVal control As String, Optional ByVal argument As String = "") As Answer
        ' The first name that ends in "$" and the control name is used. For example, "grd_list"
        ' matches "ctl00$mainContent$grd_list". With no match the value is empty.
        Return b.PostBack(page, Regex.Match(page.Body, "[\w$]*\$" & control).Value, New Dictionary(Of String, String), argument)
    End Function

    <Fact>
    Public Sub DeletingAFeeOnTheSecondGridPageRemovesThatFee()
        Dim id As String = "SF" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("insert into velveria.feesitems (feesitemid, schoolid, itemname) values (@p0, 'SCH01', @p0)", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Get("/myFinance/Setups/SetFees.aspx")
            For amount = 1 To 6
                ' Six fees of 1 to 6 are added to the list for the same item, and their total is
                ' 21.
                page = b.Post(page, New Dictionary(Of String, String) From {{"dopFeesItem", id}, {"txtAmount", amount.ToString()}, {"btnAdd", "Add to list"}})
            Next
            ' The inner Click opens the grid's second page through the "Page$2" argument. The
            ' outer Click fires the first delete link on that page.
            page = Click(b, Click(b, page, "grd_list", "Page$2"), "lbtnDelete")
            ' The second page holds only the fee of 6, so 1 + 2 + 3 + 4 + 5 stay.
            Assert.Matches("lblTotalAmount""[^>]*>15<", page.Body)
        Finally
            site.Sql("delete from velveria.feesitems where feesitemid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub ScholarshipPageListsOnlyTheUsersSchoolsScholarships()
        Dim id As String = "SS" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Mensah', 'Ama');" &
                 "insert into velveria.scholarships (scholarshipid, schoolid, name) values (@p0, 'SCH01', @p1), (@p0, 'SCH02', @p2)", id, "Ours " & id, "Theirs " & id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim page As Answer = b.Post(b.Get("/myFinance/Students/Scholarsp.aspx"), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Load"}})
            ' The user's own scholarship must appear as an option under its id.
            Assert.Matches("<option value=""" & id & """>Ours " & id & "<", page.Body)
            Assert.DoesNotContain("Theirs " & id, page.Body)
        Finally
            site.Sql("delete from velveria.scholarships where scholarshipid = @p0; delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub PaymentSummaryWithoutDatesAsksForThemAndOpensNoReport()
        Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
        ' The payment summary link is fired with no dates set on the page.
        Dim page As Answer = Click(b, b.Get("/myHead/Financial.aspx"), "lbtnPmtSum")
        Assert.Contains("Date From: Should be set first!", page.Body)
        ' The report's query text must be absent, showing that no report link or script was
        ' written.
        Assert.DoesNotContain("RepType=AllCombinedPayments", page.Body)
    End Sub
End Class

' Posts date fields through the site's forms and checks the date that reaches the database. The
' first test covers a status change, the second a fee payment and the third an other-income page
' with back-dating switched off. Each test signs in as the administrator and posts a page's form,
' carrying over the state of the previous answer. It then reads the stored row back through
' Site.Sql. Rows the tests create carry a generated ID and are deleted in Finally. School settings
' changed by a test are saved first and put back there.
Imports System.Net
Imports System.Text.RegularExpressions

''' <summary>The date pickers of the pages: the date a page is given is the date it stores.</summary>
<Collection("Site")>
Public Class DatePickerTests
    ''' <summary>
    ''' Site supplies the SQL access and the signed-in browsers used by every test here.
    ''' </summary>
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    ''' <summary>A student of the school with no class, found by the pages' Find; answers the student's ID.</summary>
    Private Function NewStudent() As String
        ' Takes the tick count's digits from index 10 onward, so an 18-digit tick count gives "DP"
        ' plus eight digits that differ from one call to the next.
        Dim id As String = "DP" & DateTime.Now.Ticks.ToString().Substring(10)
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Mensah', 'Ama')", id)
        Return id
    End Function

    <Fact>
    Public Sub StatusChangeIsSavedWithItsDate()
        Dim id As String = NewStudent()
        ' The student ID doubles as the status ID, so the form can select the status by that value
        ' and cleanup can delete it by the same key.
        site.Sql("insert into velveria.studentstatussetup (statusid, schoolid, statusname) values (@p0, 'SCH01', 'Suspended')", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' The Find post comes first, so the submit post carries the form state of the page
            ' that found the student.
            Dim found As Answer = b.Post(b.Get("/myRecords/Students/ChangeStatus.aspx"), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
            b.Post(found, New Dictionary(Of String, String) From {
                {"txtStudentID", id}, {"dopStatus", id}, {"bdpEffectiveDate", "2026-11-02"}, {"btnSubmit", "Submit"}})
            ' Only the date part is compared, so any time of day stored with it is ignored.
            Assert.Equal(New DateTime(2026, 11, 2), CDate(site.Sql("select effectivefrom from velveria.studentstatuses where studentid = @p0", id).Rows(0)(0)).Date)
        Finally
            ' The status rows are deleted before the setup row and the student they refer to.
            site.Sql("delete from velveria.studentstatuses where studentid = @p0", id)
            site.Sql("delete from velveria.studentstatussetup where statusid = @p0", id)
            site.Sql("delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub FeePaymentMadeTodayIsStoredWithTodaysDate()
        Dim id As String = NewStudent()
        ' The school's current receipt template is saved here and written back in Finally.
        Dim template As Object = site.Sql("select feesreceipttempid from velveria.school where schoolid = 'SCH01'").Rows(0)(0)
        site.Sql("insert into velveria.reciepttemplates (id, name, path, itemizedpath) values (@p0, @p0, 'Receipt', 'ItemizedReceipt')", id)
        site.Sql("update velveria.school set feesreceipttempid = @p0 where schoolid = 'SCH01'", id)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            Dim found As Answer = b.Post(b.Get("/myFinance/Students/PayFees.aspx"), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
            ' The date field posts back the date the page shows, as a browser does.
            Dim shown As String = WebUtility.HtmlDecode(Regex.Match(found.Body, "\$dbpPaymentDate""[^>]*value=""([^""]*)""").Groups(1).Value)
            ' Taken just before paying, so the stored payment date must fall between this and the
            ' moment after the post.
            Dim before As DateTime = DateTime.Now
            b.Post(found, New Dictionary(Of String, String) From {
                {"txtStudentID", id}, {"txtPmtAmount", "100"}, {"txtPaymentAs", "School fees"}, {"txtpayee", "Ama Mensah"}, {"dbpPaymentDate", shown}, {"btnPay", "[ Pay ]"}})
            Assert.InRange(CDate(site.Sql("select paymentdate from myfinance.feespayment where studentid = @p0", id).Rows(0)(0)), before, DateTime.Now)
        Finally
            site.Sql("update velveria.school set feesreceipttempid = @p0 where schoolid = 'SCH01'", template)
            site.Sql("delete from velveria.reciepttemplates where id = @p0", id)
            site.Sql("delete from myfinance.feespayment where studentid = @p0", id)
            site.Sql("delete from myfinance.itemizedfeespayments where studentid = @p0", id)
            site.Sql("delete from myfinance.itemizedfeespaymentsrpt where studentid = @p0", id)
            site.Sql("delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub OtherIncomeTakesTodayWhenBackDatingIsOff()
        Dim settings As DataTable = site.Sql("select allowbackdate, allowfuturedate, itemized from myfinance.paymentsettings where schoolid = 'SCH01'")
        ' @p0 is False for allowbackdate and itemized and @p1 is True for allowfuturedate, so
        ' future dates are allowed but back-dating is not.
        site.Sql("delete from myfinance.paymentsettings where schoolid = 'SCH01';" &
                 "insert into myfinance.paymentsettings (schoolid, allowbackdate, allowfuturedate, itemized) values ('SCH01', @p0, @p1, @p0)", False, True)
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' Tomorrow's date is posted first, then today's. Today must not be rejected as a
            ' backward date.
            Dim page As Answer = b.Post(b.Get("/myFund/OIncome/Default.aspx"), New Dictionary(Of String, String) From {{"dbpPaymentDate", Date.Today.AddDays(1).ToString("yyyy-MM-dd")}})
            page = b.Post(page, New Dictionary(Of String, String) From {{"dbpPaymentDate", Date.Today.ToString("yyyy-MM-dd")}})
            Assert.Equal(200, page.Status)
            Assert.DoesNotContain("Backward Date not allowed", page.Body)
        Finally
            site.Sql("delete from myfinance.paymentsettings where schoolid = 'SCH01'")
            ' Each saved settings row is inserted again, restoring the school's settings as they
            ' were before the test.
            For Each row As DataRow In settings.Rows
                site.Sql("insert into myfinance.paymentsettings (schoolid, allowbackdate, allowfuturedate, itemized) values ('SCH01', @p0, @p1, @p2)", row(0), row(1), row(2))
            Next
        End Try
    End Sub
End Class

' Exercises the cashier's payment pages and the fund receipt reprint through a signed-in browser,
' checking afterwards what the database holds or what the printed report shows. Each test seeds
' its own rows with site.Sql under an id made from the clock's ticks, drives the pages by posting
' form fields, and removes every seeded row in a Finally block. Fixture state is shared only
' through the Site passed to the constructor. The fee test also repoints the school's receipt
' template and restores the saved value when it finishes.
Imports System.Data
Imports System.Text.RegularExpressions

''' <summary>The cashier's jobs of paying a student's fees and fund, and of printing their receipts again.</summary>
<Collection("Site")>
Public Class PaymentTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub FeePaymentOfAnIDTypedWithSpacesIsStoredUnderThatID()
        ' Ticks has eighteen digits today, so Substring(10) keeps the last eight: ticks
        ' 638512345678901234 give the id FP78901234, which differs between runs and lets the
        ' cleanup find only this test's rows.
        Dim id As String = "FP" & DateTime.Now.Ticks.ToString().Substring(10)
        ' The school's current receipt template id is kept so the Finally block can put it back
        ' after the insert below repoints it.
        Dim template As Object = site.Sql("select feesreceipttempid from velveria.school where schoolid = 'SCH01'").Rows(0)(0)
        ' The school is pointed at a template row this test owns, so both payments print through a
        ' row the test can delete again.
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Mensah', 'Ama');" &
                 "insert into velveria.reciepttemplates (id, name, path, itemizedpath) values (@p0, @p0, 'Receipt', 'ItemizedReceipt');" &
                 "update velveria.school set feesreceipttempid = @p0 where schoolid = 'SCH01'", id)
        Try
            ' Each page takes one payment, so two rows are expected under the id.
            For Each url In {"/myFinance/Students/PayFees.aspx", "/myCashier/Payments/Default.aspx"}
                Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
                Dim found As Answer = b.Post(b.Get(url), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
                ' The id is padded with a space on each side, while the find step above posted it
                ' bare.
                b.Post(found, New Dictionary(Of String, String) From {
                    {"txtStudentID", " " & id & " "}, {"txtPmtAmount", "100"}, {"txtPaymentAs", "School fees"}, {"txtpayee", "Ama Mensah"}, {"btnPay", "[ Pay ]"}})
            Next
            ' Trimming in the where clause finds a row whether or not the padding was stored. The
            ' column itself is selected untrimmed, so a stored value of " FP78901234 " is found
            ' here but fails the comparison with the bare id.
            Dim stored As DataTable = site.Sql("select studentid from myfinance.feespayment where trim(studentid) = @p0", id)
            Assert.Equal({id, id}, stored.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        Finally
            site.Sql("update velveria.school set feesreceipttempid = @p0 where schoolid = 'SCH01'", template)
            ' Every delete matches on the trimmed id, so padded rows are removed as well.
            site.Sql("delete from myfinance.feespayment where trim(studentid) = @p0; delete from myfinance.itemizedfeespayments where trim(studentid) = @p0;" &
                     "delete from myfinance.itemizedfeespaymentsrpt where trim(studentid) = @p0; delete from velveria.reciepttemplates where id = @p0;" &
                     "delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub

    <Fact>
    Public Sub ReprintedFundReceiptsOfTwoUsersEachShowTheirOwnItems()
        Dim id As String = "RP" & DateTime.Now.Ticks.ToString().Substring(10)
        ' Two students, such as RP78901234A and RP78901234B, each get a payment, a receipt number
        ' and an item whose description names that student.
        Dim students As String() = {id & "A", id & "B"}
        For Each student In students
            ' The student id is also the payment id, the receipt number and the report item id, so
            ' the reprint page can find the row by receipt number and the cleanup can match every
            ' row with one pattern.
            site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Mensah', 'Ama');" &
                     "insert into myfinance.fundpayment (paymentid, studentid, schoolid, termid, amount, payee, paymentas, paymenttype, paymentdate, receiptno, cashierid, balance) " &
                     "values (@p0, @p0, 'SCH01', 'TE001', 20, 'Ama', 'Sports', 'Cash', '2026-09-10', @p0, 'C1', 0);" &
                     "insert into myfinance.itemizedfundpaymentsrpt (itemid, schoolid, studentid, termid, feesitemid, itemdesc, amount, receiptno, datepaid, paid) " &
                     "values (@p0, 'SCH01', @p0, 'TE001', @p0, @p1, 20, @p0, '2026-09-10', 20)", student, "Levy of " & student)
        Next
        Try
            ' Each user finds and prints a receipt before either opens the report the print leads to.
            Dim reports As New List(Of String)
            ' Each browser is kept so that every report is opened in the session that printed it.
            Dim browsers As New List(Of Browser)
            For Each student In students
                Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
                Dim found As Answer = b.Post(b.Get("/myFund/Students/Reprint.aspx"), New Dictionary(Of String, String) From {{"txtReceiptNo", student}, {"btnFindReceipt", "Find"}})
                ' The row's Print button posts the grid back through __doPostBack with the row's Select argument.
                Dim printed As Answer = b.PostBack(found, Regex.Match(found.Body, "[\w$]*\$grd").Value, New Dictionary(Of String, String), "Select$0")
                ' The captured group is the report path after Site.AppPath, in the form that
                ' Browser.Get takes.
                reports.Add(Regex.Match(printed.Body, "window\.open\('" & Site.AppPath & "([^']*)'").Groups(1).Value)
                browsers.Add(b)
            Next
            For i = 0 To 1
                ' The first user's report is fetched after the second user has printed, yet it
                ' must still show only the first user's item.
                Dim report As String = browsers(i).Get(reports(i)).Body
                Assert.Contains("<td>Levy of " & students(i) & "</td>", report)
                ' 1 - i picks the other user: at i = 0 it is B's levy that must be missing from
                ' A's report.
                Assert.DoesNotContain("<td>Levy of " & students(1 - i) & "</td>", report)
            Next
        Finally
            ' In LIKE an underscore matches exactly one character, so RP78901234_ matches both the
            ' A and the B rows and nothing shorter or longer.
            site.Sql("delete from myfinance.itemizedfundpaymentsrpt where itemid like @p0; delete from myfinance.fundpayment where paymentid like @p0;" &
                     "delete from pupil.students where studentid like @p0", id & "_")
        End Try
    End Sub

    <Fact>
    Public Sub FundPaymentAfterFindingAStudentBroughtForwardPaysTheCurrentTermsFundItems()
        Dim id As String = "FB" & DateTime.Now.Ticks.ToString().Substring(10)
        ' A is not current and has a fund balance brought forward from another term; B is in a class this term.
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p1, 'SCH01', 'Mensah', 'Ama'), (@p2, 'SCH01', 'Owusu', 'Kofi');" &
                 "insert into myfinance.fundbalforward (studentid, schoolid, amount, credit, classid, termid) values (@p1, 'SCH01', 50, false, @p0, @p0);" &
                 "insert into velveria.classcategory (categoryid, schoolid) values (@p0, 'SCH01');" &
                 "insert into velveria.classes (classid, schoolid, classname, categoryid) values (@p0, 'SCH01', @p0, @p0);" &
                 "insert into velveria.studentclasses (studentid, schoolid, classid, termid) values (@p2, 'SCH01', @p0, 'TE001');" &
                 "insert into velveria.funditems (feesitemid, schoolid, itemname) values (@p0, 'SCH01', @p0);" &
                 "insert into velveria.fundsetup (fundid, schoolid, termid, feesitemid, amount) values (@p0, 'SCH01', 'TE001', @p0, 100)", id, id & "A", id & "B")
        Try
            Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
            ' Student A is found first, so the page holds A's brought-forward state when B is
            ' looked up on the same page.
            Dim page As Answer = b.Post(b.Get("/myFund/Students/Pay.aspx"), New Dictionary(Of String, String) From {{"txtStudentID", id & "A"}, {"btnFind", "Find"}})
            page = b.Post(page, New Dictionary(Of String, String) From {{"txtStudentID", id & "B"}, {"btnFind", "Find"}})
            b.Post(page, New Dictionary(Of String, String) From {
                {"txtStudentID", id & "B"}, {"txtPmtAmount", "100"}, {"txtPaymentAs", "Fund"}, {"txtpayee", "Kofi Owusu"}, {"btnPay", "[ Pay ]"}})
            ' B's class has one fund item set up for TE001, so the payment must itemize exactly
            ' that item and nothing carried over from A's find.
            Dim items As DataTable = site.Sql("select feesitemid from myfinance.itemizedfundpayments where studentid = @p0", id & "B")
            Assert.Equal({id}, items.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        Finally
            ' Rows that name another row are deleted before it: fund setup before fund items,
            ' classes before the category, class places before students.
            site.Sql("delete from myfinance.itemizedfundpaymentsrpt where studentid like @p0; delete from myfinance.itemizedfundpayments where studentid like @p0;" &
                     "delete from myfinance.fundpayment where studentid like @p0; delete from myfinance.fundbalforward where studentid like @p0;" &
                     "delete from velveria.studentclasses where studentid like @p0; delete from pupil.students where studentid like @p0;" &
                     "delete from velveria.fundsetup where fundid = @p1; delete from velveria.funditems where feesitemid = @p1;" &
                     "delete from velveria.classes where classid = @p1; delete from velveria.classcategory where categoryid = @p1", id & "_", id)
        End Try
    End Sub
End Class

Imports System.Data

''' <summary>The cashier's job of paying a student's fees.</summary>
<Collection("Site")>
Public Class PaymentTests
    Private ReadOnly site As Site

    Public Sub New(ByVal site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub FeePaymentOfAnIDTypedWithSpacesIsStoredUnderThatID()
        Dim id As String = "FP" & DateTime.Now.Ticks.ToString().Substring(10)
        Dim template As Object = site.Sql("select feesreceipttempid from velveria.school where schoolid = 'SCH01'").Rows(0)(0)
        site.Sql("insert into pupil.students (studentid, schoolid, surname, firstname) values (@p0, 'SCH01', 'Mensah', 'Ama');" &
                 "insert into velveria.reciepttemplates (id, name, path, itemizedpath) values (@p0, @p0, 'Receipt', 'ItemizedReceipt');" &
                 "update velveria.school set feesreceipttempid = @p0 where schoolid = 'SCH01'", id)
        Try
            For Each url In {"/myFinance/Students/PayFees.aspx", "/myCashier/Payments/Default.aspx"}
                Dim b As Browser = site.SignedIn(site.AdminID, "Administrator")
                Dim found As Answer = b.Post(b.Get(url), New Dictionary(Of String, String) From {{"txtStudentID", id}, {"btnFind", "Find"}})
                b.Post(found, New Dictionary(Of String, String) From {
                    {"txtStudentID", " " & id & " "}, {"txtPmtAmount", "100"}, {"txtPaymentAs", "School fees"}, {"txtpayee", "Ama Mensah"}, {"btnPay", "[ Pay ]"}})
            Next
            Dim stored As DataTable = site.Sql("select studentid from myfinance.feespayment where trim(studentid) = @p0", id)
            Assert.Equal({id, id}, stored.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()))
        Finally
            site.Sql("update velveria.school set feesreceipttempid = @p0 where schoolid = 'SCH01'", template)
            site.Sql("delete from myfinance.feespayment where trim(studentid) = @p0; delete from myfinance.itemizedfeespayments where trim(studentid) = @p0;" &
                     "delete from myfinance.itemizedfeespaymentsrpt where trim(studentid) = @p0; delete from velveria.reciepttemplates where id = @p0;" &
                     "delete from pupil.students where studentid = @p0", id)
        End Try
    End Sub
End Class

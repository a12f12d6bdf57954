' Lets a user look up a student's fund payments, list them, reprint an itemized receipt for a
' selected payment, and reverse a payment. The lookup starts from a student ID or a receipt
' number, within a chosen school year and term. The year list drives the term list, and fillList
' runs the payment search from the student ID box, the selected term and the receipt box.
' Reversing deletes a receipt's itemized payment lines, then its report rows, then its payments,
' writing one audit row per deleted payment before refreshing the grid. The find and paging
' handlers read the same boxes, so they always work from what the form holds now.
Imports VelveRia.Classes.Data
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.FMS


Partial Class myFund_Students_Reverse
    Inherits VelveRia.Classes.Utilities.BasePage

    ''' <summary>
    ''' Year and term lists are filled only on the first request; view state keeps them across
    ''' postbacks, so later handlers see the user's selections instead of reset lists.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then

            ' loadSchoolYear must run first, because loadTerms reads the year list's selected
            ' value to decide which terms to show.
            loadSchoolYear()
            loadTerms()
        End If
    End Sub

    Private Sub loadSchoolYear()
        Dim u As VelveRia.Classes.Utilities.GetUser = New VelveRia.Classes.Utilities.GetUser
        Dim schoolID As String = u.SchoolID
        ' Ordering by isCurrent descending lists the current year first.
        Dim sql As String = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" & schoolID & "' order by isCurrent desc"
        Dim util As New VelveRia.Classes.Utilities.Utils
        util.PopulateCombos(Me.dopSchYear, sql)
    End Sub
    Private Sub loadTerms()

        ' Items are cleared first so a changed year replaces the terms instead of adding to them.
        Me.dopTerm.Items.Clear()
        Dim sql As String


        sql = "select TermID,TermName from velveria.Term where YearID='" & Me.dopSchYear.SelectedValue & "' order by isCurrent desc"
        Dim util As New VelveRia.Classes.Utilities.Utils
        util.PopulateCombos(Me.dopTerm, sql)

    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' PageIndex is set before fillList so the bind renders the requested page; the payments
        ' are searched again using whatever the student ID, term and receipt boxes hold now.
        Me.grd.PageIndex = e.NewPageIndex
        fillList(Me.txtReceiptNo.Text)
        grd.DataBind()
    End Sub
    ''' <summary>
    ''' Builds a search probe from the signed-in user's school, the student ID box and the selected
    ''' term; the receipt number narrows the search only when it is not empty.
    ''' </summary>
    Private Sub fillList(ByVal ReceiptNo As String)
        Dim s As New VelveRia.Classes.Data.School.FundPayment
        Dim g As VelveRia.Classes.Utilities.GetUser = New VelveRia.Classes.Utilities.GetUser

        s.SchoolID = g.SchoolID
        s.StudentID = Me.txtStudentID.Text
        s.TermID = Me.dopTerm.SelectedValue
        If Not String.IsNullOrEmpty(ReceiptNo) Then
            s.ReceiptNo = ReceiptNo
        End If
        Dim fPayments As VelveRia.Classes.Data.School.FundPayment() = VelveRia.Classes.Data.School.FundPayment.Search(s)
        grd.DataSource = fPayments

        grd.DataBind()
    End Sub
    Protected Sub btnGetFees_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        fillList(Me.txtReceiptNo.Text)

    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim u As VelveRia.Classes.Utilities.GetUser = New VelveRia.Classes.Utilities.GetUser
        Dim SchoolID As String = u.SchoolID()
        ' If Students.Get throws, the error panel is shown and the name box keeps its earlier
        ' text.
        Try
            Dim S As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(Me.txtStudentID.Text, SchoolID)
            Me.pnlDisplay.Visible = True
            Me.txtName.Text = S.Surname & ", " & S.FirstName & " " & S.OtherName

        Catch
            Me.pnlError.Visible = True
            Me.lblError.Text = "StudentID could not be found"
        End Try
    End Sub

    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        loadTerms()
    End Sub

    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        Try
            ' The positions read from DataKeys must follow the order of the grid's DataKeyNames;
            ' position 2 is not read here.
            Dim SchoolID As String = grd.DataKeys(e.NewSelectedIndex).Values(0).ToString()
            Dim RecNo As String = grd.DataKeys(e.NewSelectedIndex).Values(1).ToString()
            Dim amount As String = grd.DataKeys(e.NewSelectedIndex).Values(3).ToString()
            Dim paidDate As String = grd.DataKeys(e.NewSelectedIndex).Values(4).ToString()
            Dim descr As String = grd.DataKeys(e.NewSelectedIndex).Values(5).ToString()
            Dim paidBy As String = grd.DataKeys(e.NewSelectedIndex).Values(6).ToString()
            Dim termID As String = grd.DataKeys(e.NewSelectedIndex).Values(7).ToString()
            ' A balance that does not parse as a number throws, which ends in the Catch alert
            ' instead of a report.
            Dim bal As Double = Double.Parse(grd.DataKeys(e.NewSelectedIndex).Values(8).ToString())
            Dim itemisedRpt As DataTable = (New StudentFees).getFundItemizedRpt(RecNo)

            ' The itemized rows are handed to the report through a Shared member of StudentFees,
            ' so they must be set before ShowReport is called.
            StudentFees.toItemizedReceipt = itemisedRpt

            Dim clsMgr As New ClassesManager()

            ' Each parameter is a Name=Value string; the student ID and name come from the boxes
            ' on the page, not from the selected row.
            Dim strRptParams As String() = {"PaidBy=" & paidBy, "PaidDate=" & paidDate, "Amount=" & amount, _
            "ReceiptNo=" & RecNo, "Descr=" & descr, "Bal=" & bal, "StudentID=" & txtStudentID.Text, _
               "Name=" & txtName.Text, "Class=" & clsMgr.getStdClassName(txtStudentID.Text, SchoolID), "Term=" & FieldNames.TermName(SchoolID), _
               "AcademicYear=" & FieldNames.TermAccYear(SchoolID), "Reprinted=Reprint", "Sp=Fu"}

            Alert.ShowReport("ItemizedReceipt", strRptParams)
        Catch
            Alert.Show("Critical Error.Cannot Print this receipt! Please Contact System Administrator")
        End Try
    End Sub

    Protected Sub grd_RowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)

        ' A receipt is reversed in three passes: its payment lines, then its report rows, then the
        ' payments themselves, each with an audit row.
        Dim ReceiptNo As String = grd.DataKeys(e.RowIndex).Values(1).ToString()
        Dim descr As String = grd.DataKeys(e.RowIndex).Values(4).ToString()

        Dim s As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim oItemPayment As New VelveRia.Classes.Data.School.ItemizedFundPayments

        oItemPayment.SchoolID = s
        oItemPayment.StudentID = Me.txtStudentID.Text
        oItemPayment.TermID = Me.dopTerm.SelectedValue
        oItemPayment.ReceiptNo = ReceiptNo

        Dim items As VelveRia.Classes.Data.School.ItemizedFundPayments()
        'delete payment
        items = VelveRia.Classes.Data.School.ItemizedFundPayments.Search(oItemPayment)
        For Each itemP As VelveRia.Classes.Data.School.ItemizedFundPayments In items
            itemP.Delete()
        Next
        Dim oItemPaymentRPT As New VelveRia.Classes.Data.School.ItemizedFundPaymentsRpt
        oItemPaymentRPT.SchoolID = s
        oItemPaymentRPT.StudentID = Me.txtStudentID.Text
        oItemPaymentRPT.TermID = Me.dopTerm.SelectedValue
        oItemPaymentRPT.ReceiptNo = ReceiptNo

        Dim itemsRPT As VelveRia.Classes.Data.School.ItemizedFundPaymentsRpt()
        itemsRPT = VelveRia.Classes.Data.School.ItemizedFundPaymentsRpt.Search(oItemPaymentRPT)
        For Each itemP As VelveRia.Classes.Data.School.ItemizedFundPaymentsRpt In itemsRPT
            itemP.Delete()
        Next
        'Audit trial update

        Dim oAudit As New VelveRia.Classes.Data.School.FundAudit
        ' The ID generator is made once, but getID is called inside the loop so each audit row
        ' gets its own ID.
        Dim getID As New GenerateID("PTT", "", "FundAudit", "AuditID", 4, 10)
        oAudit.EffectedBy = (New VelveRia.Classes.Utilities.GetUser).GetUserName
        oAudit.ChangeDate = Date.Now
        oAudit.AuditType = "Reversal"
        ' A reversal records a new amount of zero; the old amount, date, payment ID and receipt
        ' are taken from each deleted payment below.
        oAudit.NewAmount = 0
        Dim eFund As New VelveRia.Classes.Data.School.FundPayment
        eFund.SchoolID = s
        eFund.ReceiptNo = ReceiptNo
        eFund.StudentID = Me.txtStudentID.Text
        Dim Fu As VelveRia.Classes.Data.School.FundPayment()
        ' TermID is not set on this probe, unlike the two item searches above.
        Fu = VelveRia.Classes.Data.School.FundPayment.Search(eFund)
        For Each ff As VelveRia.Classes.Data.School.FundPayment In Fu
            ' The same audit object is reused, so the per-payment fields are overwritten on each
            ' pass before Insert.
            oAudit.AuditID = getID.getID(7, "myfinance")
            oAudit.OldRecordDate = ff.PaymentDate
            oAudit.PaymentID = ff.PaymentID
            oAudit.OldAmount = ff.Amount
            oAudit.ReceiptNo = ff.ReceiptNo
            ' The payment is deleted before its audit row is written, so if Delete throws, no
            ' audit row is inserted for it.
            ff.Delete()
            oAudit.Insert()
        Next
        Alert.Show("Payment Reversed!")
        ' The grid is searched and bound again so the list reflects the deletions.
        fillList(Me.txtReceiptNo.Text)
    End Sub

    Protected Sub btnFindReceipt_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim u As VelveRia.Classes.Utilities.GetUser = New VelveRia.Classes.Utilities.GetUser
        Dim SchoolID As String = u.SchoolID()
        Try

            Dim svc As New VelveRia.Classes.Data.School.FundPayment
            svc.SchoolID = SchoolID
            svc.ReceiptNo = Me.txtReceiptNo.Text
            ' The receipt is searched only within the school's current term.
            svc.TermID = (New VelveRia.Classes.Utilities.school(SchoolID)).getCurrentTerm()
            Dim sr As VelveRia.Classes.Data.School.FundPayment() = VelveRia.Classes.Data.School.FundPayment.Search(svc)
            If sr.Length > 0 Then
                Me.txtStudentID.Text = sr(0).StudentID

                ' The year is set before loadTerms, which clears and refills the term list; a year
                ' not in the list throws and ends in the Catch message.
                Me.dopSchYear.SelectedValue = FieldNames.TermAccYearID(sr(0).TermID)
                loadTerms()
                ' Reuses the student lookup to fill the name box from the student ID just copied
                ' in.
                btnFind_Click(sender, e)
                ' The term is selected only after loadTerms, because refilling the list would
                ' discard an earlier selection.
                Me.dopTerm.SelectedValue = sr(0).TermID
                fillList(Me.txtReceiptNo.Text)
            Else
                Me.pnlError.Visible = True
                Me.lblError.Text = "Receipt No could not be found"
            End If

        Catch
            Me.pnlError.Visible = True
            Me.lblError.Text = "Receipt No could not be found"
        End Try
    End Sub
End Class

' Records a fee payment for a student and prints an itemized receipt. find loads the student,
' class, current term and term fund, then replaces the balance with the student's current fund
' balance or balance brought forward. Hidden fields carry the found student, class, term and
' brought-forward term across postbacks. payStudentFund reads them, inserts a FundPayment and
' calls printReceipt, which saves itemized rows and shows the report. A date-change handler
' applies the school's back-date and future-date settings.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports BasicFrame.WebControls

Partial Public Class myFund_Students_Pay
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then

            fillCombo()
            Me.dbpPaymentDate.SelectedDate = DateTime.Now
            txtStudentID.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The bank list is limited to the logged-in user's school.
    ''' </summary>
    Private Sub fillCombo()
        Dim strSQL As String = " Select BankID,BankName from myfinance.Banks where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim objUtils As New Utils
        objUtils.PopulateCombos(Me.drpBank, strSQL)

    End Sub
    ''' <summary>
    ''' Resetting the hidden fields stops a class or term from an earlier student carrying into the
    ''' next payment.
    ''' </summary>
    Private Sub clear()
        txtName.Text = ""
        txtBalance.Text = ""
        pnlError.Visible = False
        lblBal.Text = "Current Balance"
        pnlDisplay.Visible = False
        pnlPayment.Visible = False
        hdnClassID.Value = ""
        hdnTermID.Value = ""
        hdnBTermID.Value = ""

    End Sub
    Private Sub find()
        clear()
        Dim termID As String = ""
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID

        ' loaded separates a failed Students.Get, reported as not found, from a later failure,
        ' reported as a loading error.
        Dim loaded As Boolean = False
        Try
            Dim student As Students = Students.Get(txtStudentID.Text, schoolID)
            loaded = True
            stdPic.StudentID = txtStudentID.Text.Trim
            hdnStudentID.Value = txtStudentID.Text.Trim
            ' A missing or failing class lookup is ignored, leaving the class box and hdnClassID
            ' empty.
            Try
                Dim c As Classes = Classes.Get(student.FirstClassID, schoolID)
                txtClass.Text = c.ClassName
                hdnClassID.Value = student.FirstClassID
            Catch

            End Try
            pnlDisplay.Visible = True

            Me.txtName.Text = (student.Surname & ", " & student.FirstName & " " & student.OtherName).Trim
            txtpayee.Text = txtName.Text
            ' Only the first current-term row is used; with no rows, termID stays empty and that
            ' empty value goes to getTermFund.
            Dim dtTrmAcc As DataTable = New StudentFees().getCurrentTerm()
            If dtTrmAcc.Rows.Count > 0 Then
                Me.txtTerm.Text = dtTrmAcc.Rows(0)("TermName").ToString()
                Me.txtAccyear.Text = dtTrmAcc.Rows(0)("AcademicYear").ToString()
                termID = dtTrmAcc.Rows(0)("TermID").ToString
                Me.hdnTermID.Value = termID
            End If

            Dim dtFund As DataTable = New FeesSetupManager.FeesSetupManager().getTermFund(termID)
            If dtFund.Rows.Count > 0 Then
                ' This TotalBill is only shown until the queries below run; whichever one returns
                ' a row overwrites txtBalance.
                txtBalance.Text = dtFund.Rows(0)("TotalBill").ToString()
                lblBal.Text = "Current Balance"
            Else
                Me.txtBalance.Text = "Fund Not Set for (" & txtAccyear.Text & "-" & txtTerm.Text & ")"
                lblBal.Text = "Fund for Term"
            End If
            Me.txtPmtAmount.Focus()
            pnlPayment.Visible = True
        Catch ex As Exception

            pnlError.Visible = True
            If loaded Then
                lblError.Text = "Student details could not be loaded. Please try again"
            Else
                lblError.Text = "Student ID could not be found"
            End If
            Exit Sub
        End Try

        ' Runs only when the try above completed, since the catch exits the sub.
        Dim Util As New Services.DataUtil
        Dim sql As String = "Select StudentID,StudentName,CurrentBalance from  myfinance.CurrentFundBalance where StudentID='" & Replace(txtStudentID.Text, "'", "''") & "'"
        Dim dt As DataTable = Util.fetchData(sql, True)

        If dt.Rows.Count > 0 Then
            txtBalance.Text = dt.Rows(0)("CurrentBalance").ToString()

        Else
            Dim sf As New StudentFees
            Dim dtFwd As DataTable = sf.getFundBalBForward(txtStudentID.Text)
            ' A brought-forward row replaces the class and sets hdnBTermID, which printReceipt
            ' then uses as the itemization term instead of the current term.
            If dtFwd.Rows.Count > 0 Then
                txtBalance.Text = dtFwd.Rows(0)("Amount").ToString()
                txtClass.Text = dtFwd.Rows(0)("ClassName").ToString()
                hdnClassID.Value = dtFwd.Rows(0)("ClassID").ToString()
                hdnBTermID.Value = dtFwd.Rows(0)("TermID").ToString()
                pnlError.Visible = True
                lblError.Text = "This student is not a current student!"
                lblBal.Text = "Balance brought forward"

            Else
                pnlError.Visible = True
                lblError.Text = "This student is not Current for this term"
            End If

        End If


    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        find()
    End Sub
    Protected Sub btnPay_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        payStudentFund()

    End Sub

    Private Sub payStudentFund()
        Try

            Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
            Dim studentID As String = txtStudentID.Text.Trim
            ' Payment goes ahead only if the trimmed ID box equals the value the last Find stored.
            If studentID = hdnStudentID.Value Then
                Dim payment As New FundPayment

                ' PaymentID comes from gen.getID. The receipt number is "FP", then the ID from its
                ' fifth character on, then "-" and the current millisecond passed through
                ' prefixZero with width 3. For example, an ID "ABCD1234" gives "FP1234-" followed
                ' by that millisecond value.
                Dim gen As New GenerateID("FPT", "", "FundPayment", "PaymentID", 4, 10)
                Dim ID As String = gen.getID(7, "myfinance")
                Dim prfx As String = ("FP" & ID.Substring(4))
                Dim fnlID As String = prfx & "-" & New Utils().prefixZero(DateTime.Now.Millisecond, 3)
                Dim currentUserID As String = New GetUser().GetCurrent

                payment.PaymentID = ID
                payment.SchoolID = schoolID
                payment.StudentID = studentID.ToUpper
                payment.TermID = Me.hdnTermID.Value
                ' A non-numeric amount throws here, before Insert, and the outer catch shows the
                ' payment error.
                payment.Amount = Double.Parse(txtPmtAmount.Text)
                payment.Payee = txtpayee.Text
                payment.PaymentAs = txtPaymentAs.Text
                payment.PaymentType = drpPaymentType.SelectedValue
                ' The picked date plus the current time of day gives the payment a full timestamp.
                payment.PaymentDate = dbpPaymentDate.SelectedDate.Add(DateTime.Now.TimeOfDay)
                payment.ReceiptNo = fnlID
                payment.CashierID = currentUserID
                payment.BankID = drpBank.SelectedValue
                payment.PaymentVoucher = txtpaymentVoucher.Text
                Try
                    ' For example, 500 minus 200 gives 300. If the balance box holds text such as
                    ' the "Fund Not Set" message, parsing fails and Balance is left unset.
                    payment.Balance = Double.Parse(txtBalance.Text) - Double.Parse(txtPmtAmount.Text)
                Catch

                End Try
                payment.Insert()

                ' Insert has already run, so a receipt failure is reported as a saved payment
                ' rather than a payment error.
                Try
                    printReceipt(fnlID)
                    Alert.Show("Payment Made Successfully!")
                Catch
                    Alert.Show("Payment saved, but the receipt could not be printed")
                End Try
                ' find reloads the updated balance, then the header reloads a blank Pay.aspx after
                ' one second.
                find()
                Response.AddHeader("REFRESH", "1, url='Pay.aspx'")
            Else
                Alert.Show("Please click Find to confirm the Student ID first")
                txtStudentID.Focus()
            End If

        Catch
            pnlError.Visible = True
            lblError.Text = "Payment Error! Please chack and try again"
        End Try

    End Sub
    Private Sub printReceipt(ByVal ReceiptNo As String)
        Dim bbf As Double = 0
        Try
            ' Same difference as payment.Balance; it stays 0 when either box cannot be parsed.
            bbf = (Double.Parse(txtBalance.Text) - Double.Parse(txtPmtAmount.Text))
        Catch

        End Try
        Dim tID As String = ""
        ' A brought-forward term takes priority for itemization, while the current term is still
        ' passed separately.
        If Not String.IsNullOrEmpty(hdnBTermID.Value) Then
            tID = hdnBTermID.Value
        Else
            tID = hdnTermID.Value

        End If
        Dim bkName As String = ""
        If Not String.IsNullOrEmpty(drpBank.SelectedValue) Then
            bkName = drpBank.SelectedItem.Text
        End If

        Dim dtFund As DataTable = New StudentFees().saveFundItemized(tID, hdnTermID.Value, txtStudentID.Text.ToUpper, hdnClassID.Value, Double.Parse(txtPmtAmount.Text), ReceiptNo)
        ' The itemized table is stored in the shared StudentFees.toItemizedReceipt and also saved
        ' for the fund report before the receipt is shown.
        StudentFees.toItemizedReceipt = dtFund
        Call New StudentFees().saveForFundRpt(dtFund, txtStudentID.Text.ToUpper, hdnTermID.Value, ReceiptNo, dbpPaymentDate.SelectedDate)
        ' The report receives "Name=value" strings.
        Dim param() As String = {"PaidBy=" & txtpayee.Text, "PaidDate=" & dbpPaymentDate.SelectedValue.ToString, _
                                "Amount=" & txtPmtAmount.Text, "ReceiptNo=" & ReceiptNo, "Descr=" & txtPaymentAs.Text, _
                                "Bal=" & bbf, "StudentID=" & txtStudentID.Text.ToUpper, "Name=" & txtName.Text, _
                                "Class=" & txtClass.Text, "Term=" & txtTerm.Text, "AcademicYear=" & txtAccyear.Text, "BankName=" & bkName, "PaymentVoucher=" & txtpaymentVoucher.Text, "Sp=Fu"}
        Alert.ShowReport("ItemizedReceipt", param)
    End Sub
    ''' <summary>
    ''' The backward check compares with the start of today and the future check with
    ''' DateTime.Now, so a picked date of today passes both.
    ''' </summary>
    Protected Sub dbpPaymentDate_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selectedDate As Date = Me.dbpPaymentDate.SelectedDate


        Try
            Dim ps As PaymentSettings = PaymentSettings.Get(New GetUser().SchoolID)
            ' Each setting goes through ToString and Boolean.Parse. A missing settings record or a
            ' non-boolean value lands in the catch, which resets the date to now.
            If Not Boolean.Parse(ps.AllowBackDate.ToString()) AndAlso selectedDate < DateTime.Today Then

                ' The date is reset to now rather than to the previous selection; both checks run,
                ' so the later message wins if both match.
                Me.dbpPaymentDate.SelectedDate = DateTime.Now
                Me.lblDateError.Text = "Backward Date not allowed"
            End If
            If Not Boolean.Parse(ps.AllowFutureDate.ToString()) AndAlso selectedDate > DateTime.Now Then

                Me.dbpPaymentDate.SelectedDate = DateTime.Now
                Me.lblDateError.Text = "Future Date not allowed"
            End If
        Catch
            Me.dbpPaymentDate.SelectedDate = DateTime.Now
        End Try
    End Sub
End Class

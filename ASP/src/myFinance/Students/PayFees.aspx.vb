' Looks up a student, shows their class, current term and balance, and records a fee payment with
' a printed receipt. Page_Load fills the bank list, sets the payment date to now, and disables the
' Pay button when no receipt template path is found. find loads the student, class, current term
' and term fees, then replaces the balance with the CurrentBalance view or a balance brought
' forward, keeping the IDs in hidden fields. payFees goes ahead only when the typed ID matches the
' one saved by the last find; it then inserts the payment, prints through printReceipt, runs find
' again and reloads the page. The date picker handler resets the date when the school's payment
' settings forbid back-dated or future dates.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services

Partial Class myFinance_Students_PayFees
    Inherits VelveRia.Classes.Utilities.BasePage

    ''' <summary>
    ''' Setup runs only on the first request, so postbacks keep the chosen bank, date and entered
    ''' values.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not IsPostBack) Then
            fillCombo()
            dbpPaymentDate.SelectedDate = DateTime.Now
            Dim rctmp As New RecieptTemplate()
            ' With an empty template path the Pay button stays disabled, so no payment can be
            ' recorded from this page.
            If (String.IsNullOrEmpty(rctmp.getTemplatePath(True))) Then
                Alert.Show("No Receipt Template has been set!")
                btnPay.Enabled = False
            End If
            txtStudentID.Focus()
        End If
    End Sub

    Private Sub fillCombo()
        Dim schoolID As String = New GetUser().SchoolID
        ' Only banks belonging to the signed-in user's school are offered.
        Dim strSql As String = " Select BankID,BankName from myfinance.Banks where SchoolID = '" & schoolID & "'"
        Dim utl As New Utils
        utl.PopulateCombos(drpBank, strSql)
    End Sub

    ''' <summary>
    ''' Clears the hidden class and term IDs so a new lookup cannot reuse values from an earlier
    ''' student.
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
        Dim schoolID As String = New GetUser().SchoolID
        ' loaded tells the two failures apart: it becomes True only after Students.Get returns, so
        ' an exception before that means the ID was not found, and one after means later details
        ' failed.
        Dim loaded As Boolean = False
        Try
            Dim stud As Students = Students.Get(txtStudentID.Text, schoolID)
            loaded = True
            stdPic.StudentID = txtStudentID.Text.Trim
            ' payFees compares the typed ID with this value to make sure the payment goes to the
            ' student last found.
            hdnStudentID.Value = txtStudentID.Text.Trim

            ' A failed class lookup is ignored, leaving the class fields for the balance queries
            ' below to fill.
            Try
                Dim cls As Classes = Classes.Get(stud.FirstClassID, schoolID)
                txtClass.Text = cls.ClassName
                hdnClassID.Value = stud.FirstClassID
            Catch

            End Try
            Dim boarding As Boolean = False
            pnlDisplay.Visible = True
            txtName.Text = stud.Surname & ", " & stud.FirstName & " " & stud.OtherName
            txtpayee.Text = txtName.Text
            ' Any DormID counts as boarding, and the flag is passed to getTermFees as the string
            ' "True" or "False".
            If String.IsNullOrEmpty(stud.DormID) Then
                boarding = False
            Else
                boarding = True
            End If
            Dim t As DataTable = (New StudentFees).getCurrentTerm

            Dim tid As String = ""
            ' With no current term row, tid stays empty and the fee lookup runs with an empty term
            ' ID.
            If (t.Rows.Count > 0) Then
                txtTerm.Text = t.Rows(0).Item("TermName").ToString
                txtAccyear.Text = t.Rows(0).Item("AcademicYear").ToString
                tid = t.Rows(0).Item("TermID").ToString
                hdnTermID.Value = tid
            End If
            Dim tf As DataTable = (New FeesSetupManager.FeesSetupManager).getTermFees(tid, stud.FirstClassID, boarding.ToString)
            If (tf.Rows.Count > 0) Then
                txtBalance.Text = tf.Rows(0).Item("TotalBill").ToString
                lblBal.Text = "Current Balance"
            Else
                txtBalance.Text = "No Fees Set for class (" & txtAccyear.Text & "-" & txtTerm.Text & ")"
                lblBal.Text = "Fees For Class"
            End If
            txtPmtAmount.Focus()
            pnlPayment.Visible = True
        Catch
            pnlError.Visible = True
            If loaded Then
                lblError.Text = "Student details could not be loaded. Please try again"
            Else
                lblError.Text = "Student ID could not be found"
            End If
            Exit Sub
        End Try

        ' After the try block, a row in the CurrentBalance view overrides the term fee total shown
        ' above. Single quotes in the ID are doubled.
        Dim strSql As String
        Dim du As New DataUtil
        strSql = "Select StudentID,ClassID,StudentName,CurrentBalance,ClassName from  myfinance.CurrentBalance where StudentID='" & txtStudentID.Text.Replace("'", "''") & "'"
        Dim dTable As DataTable = du.fetchData(strSql, True)
        If (dTable.Rows.Count > 0) Then
            txtBalance.Text = dTable.Rows(0).Item("CurrentBalance").ToString
            txtClass.Text = dTable.Rows(0).Item("ClassName").ToString
            hdnClassID.Value = dTable.Rows(0).Item("ClassID").ToString

        Else
            ' Fallback for a student with no current balance. Its TermID goes to hdnBTermID, which
            ' printReceipt uses for itemized receipts.
            Dim stf As New StudentFees
            Dim dt As DataTable = stf.getBalBForward(txtStudentID.Text)
            If (dt.Rows.Count > 0) Then
                txtBalance.Text = dt.Rows(0).Item("Amount").ToString
                txtClass.Text = dt.Rows(0).Item("ClassName").ToString
                hdnClassID.Value = dt.Rows(0).Item("ClassID").ToString
                hdnBTermID.Value = dt.Rows(0).Item("TermID").ToString
                pnlError.Visible = True
                lblError.Text = "This student is not a current student!"
                lblBal.Text = "Balance brought forward"

            Else
                ' With neither source, the term fee figure from above stays on screen under the
                ' warning.
                pnlError.Visible = True
                lblError.Text = "This student is not Current for this term"
            End If

        End If
    End Sub


    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        find()
    End Sub

    Protected Sub btnPay_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        payFees()
    End Sub
    Private Sub payFees()
        Try
            Dim schoolID As String = New GetUser().SchoolID
            Dim std As String = txtStudentID.Text.Trim
            If (std = hdnStudentID.Value) Then

                Dim fpmt As New FeesPayment()
                ' The receipt number is "CR" plus the payment ID from index 4 onward, then a dash
                ' and the current millisecond passed through prefixZero with width 3.
                Dim genID As New GenerateID("FPT", "", "FeesPayment", "PaymentID", 4, 10)
                Dim ID As String = genID.getID(7, "myfinance")
                Dim recNo As String = "CR" & ID.Substring(4)
                recNo = recNo & "-" & New Utils().prefixZero(Now().Millisecond, 3)
                Dim user As GetUser = New GetUser()
                Dim userID As String = user.GetCurrent


                fpmt.PaymentID = ID
                fpmt.SchoolID = schoolID
                fpmt.StudentID = std.ToUpper
                fpmt.TermID = hdnTermID.Value


                ' A blank or non-numeric amount makes Parse throw, and the outer Catch shows the
                ' payment error before anything is inserted.
                fpmt.Amount = Double.Parse(txtPmtAmount.Text)

                fpmt.Payee = txtpayee.Text
                fpmt.PaymentAs = txtPaymentAs.Text
                fpmt.PaymentType = drpPaymentType.SelectedValue
                fpmt.Credit = True
                ' The current time of day is added to the selected date.
                fpmt.PaymentDate = dbpPaymentDate.SelectedDate.Add(DateTime.Now.TimeOfDay)
                fpmt.ReceiptNo = recNo
                fpmt.CashierID = userID
                fpmt.BankID = drpBank.SelectedValue
                fpmt.PaymentVoucher = txtpaymentVoucher.Text
                ' Balance is left unset when txtBalance holds text such as the "No Fees Set"
                ' message.
                Try
                    fpmt.Balance = Double.Parse(txtBalance.Text) - Double.Parse(txtPmtAmount.Text)
                Catch
                End Try
                ' The payment is inserted before printing, so a receipt failure is reported on its
                ' own and the payment stays saved.
                fpmt.Insert()
                Try
                    printReceipt(recNo)
                    Alert.Show("Payment Made Successfully!")
                Catch
                    Alert.Show("Payment saved, but the receipt could not be printed")
                End Try
                find()
                ' After find shows the new figures, the page reloads itself after one second.
                Response.AddHeader("REFRESH", "1, url='PayFees.aspx'")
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
        ' bal stays 0 when either field is not a number. For example, a balance of 500 and an
        ' amount of 200 give 300.
        Dim bal As Double = 0
        Try
            bal = Double.Parse(txtBalance.Text) - Double.Parse(txtPmtAmount.Text)
        Catch

        End Try
        Dim termID As String = ""
        ' For itemized receipts, a brought-forward term set by find takes priority over the
        ' current term.
        If StudentFees.isItemized Then
            If (Not String.IsNullOrEmpty(hdnBTermID.Value)) Then
                termID = hdnBTermID.Value
            Else
                termID = hdnTermID.Value
            End If

        Else
            termID = hdnTermID.Value
        End If
        Dim bank As String = ""
        If (Not String.IsNullOrEmpty(drpBank.SelectedValue)) Then
            bank = drpBank.SelectedItem.Text
        End If
        ' saveItemized gets both the chosen term and the current term. Its table is kept in the
        ' shared toItemizedReceipt and also passed to saveForRpt.
        Dim dt As DataTable = (New StudentFees).saveItemized(termID, hdnTermID.Value, txtStudentID.Text, hdnClassID.Value, Double.Parse(txtPmtAmount.Text), ReceiptNo)
        StudentFees.toItemizedReceipt = dt
        Dim sf As New StudentFees
        sf.saveForRpt(dt, txtStudentID.Text.ToUpper, hdnTermID.Value, ReceiptNo, dbpPaymentDate.SelectedDate)
        ' Report parameters are passed as Name=value strings.
        Dim str() As String = {"PaidBy=" & txtpayee.Text, "PaidDate=" & dbpPaymentDate.SelectedValue.ToString, "Amount=" & txtPmtAmount.Text,
        "ReceiptNo=" & ReceiptNo, "Descr=" & txtPaymentAs.Text, "Bal=" & bal, "StudentID=" & txtStudentID.Text.ToUpper, "Name=" & txtName.Text, "Class=" & txtClass.Text,
                               "Term=" & txtTerm.Text, "AcademicYear=" & txtAccyear.Text, "BankName=" & bank, "PaymentVoucher=" & txtpaymentVoucher.Text}
        If (StudentFees.isItemized) Then
            Alert.ShowReport("ItemizedReceipt", str)
        Else
            Alert.ShowReport("Receipt", str)
        End If

    End Sub

    Protected Sub dbpPaymentDate_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim PD As DateTime = dbpPaymentDate.SelectedDate
        Try
            Dim ps As PaymentSettings = PaymentSettings.Get(New GetUser().SchoolID)
            Dim bd As Boolean? = ps.AllowBackDate
            ' If AllowBackDate is Nothing, ToString gives an empty string and Boolean.Parse
            ' throws, so the Catch below resets the date.
            If (Not Boolean.Parse(bd.ToString) AndAlso PD < Date.Today) Then
                dbpPaymentDate.SelectedDate = Date.Now
                lblDateError.Text = "Backward Date not allowed"
            End If
            ' A future date is measured against Date.Now, while a back date is measured against
            ' Date.Today, so earlier times today are always accepted.
            If (Not Boolean.Parse(ps.AllowFutureDate.ToString) AndAlso PD > Date.Now) Then
                dbpPaymentDate.SelectedDate = Date.Now
                lblDateError.Text = "Future Date not allowed"
            End If
        Catch
            ' Any failure, such as missing settings, resets the date to now without a message.
            dbpPaymentDate.SelectedDate = Date.Now
        End Try

    End Sub


End Class

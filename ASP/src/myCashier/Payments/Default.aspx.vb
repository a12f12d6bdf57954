' Runs a cashier page that looks up a student, shows their class, term and balance, records a fees
' payment and then opens a receipt report. Page_Load fills the bank list and checks for a receipt
' template. find loads the student into text boxes and hidden fields, and payFees and printReceipt
' read those fields back. Pay therefore depends on a prior Find, which payFees checks by comparing
' the typed ID with hdnStudentID. The date picker handler applies the school's back-date and
' future-date settings.
Imports System.Data
Imports VelveRia.Classes.Utilities
Imports System.Web.UI

Partial Public Class myCashier_Payments_Default
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then
            fillCombo()
            dbpPaymentDate.SelectedDate = Date.Now
            ' An empty template path disables Pay, so no payment can be recorded on this page
            ' until a receipt template exists.
            Dim ReceiptDir As String = New RecieptTemplate().getTemplatePath(True)
            If String.IsNullOrEmpty(ReceiptDir) Then
                Alert.Show("No Receipt Template has been set!")
                btnPay.Enabled = False
            End If
            txtStudentID.Focus()
        End If
    End Sub

    Private Sub fillCombo()
        ' Doubling single quotes keeps the school ID inside the quoted SQL literal.
        Dim sql As String = " Select BankID,BankName from myfinance.Banks where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim c As Utils = New Utils()
        c.PopulateCombos(drpBank, sql)
    End Sub
    ''' <summary>
    ''' Resets the hidden class and term fields so values from an earlier student, above all
    ''' hdnBTermID, cannot reach the next payment or receipt.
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
        Dim AcaTID As String = ""
        Dim hos As Boolean = False
        Dim SchoolID As String = New GetUser().SchoolID
        ' loaded becomes True only after Students.Get returns without throwing, so the Catch below
        ' can tell an unknown ID from a later failure.
        Dim loaded As Boolean = False
        Try

            With VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, SchoolID)
                loaded = True
                stdPic.StudentID = txtStudentID.Text.Trim
                ' The trimmed ID stored here is what payFees compares against before it saves
                ' anything.
                hdnStudentID.Value = txtStudentID.Text.Trim
                Try
                    ' A failing class lookup is ignored, and hdnClassID then stays empty from
                    ' clear().
                    With VelveRia.Classes.Data.School.Classes.Get(.FirstClassID, SchoolID)
                        txtClass.Text = .ClassName
                    End With
                    hdnClassID.Value = .FirstClassID
                Catch
                End Try
                pnlDisplay.Visible = True
                txtName.Text = .Surname & ", " & .FirstName & " " & .OtherName
                txtpayee.Text = txtName.Text
                ' hos is True when the student has a DormID, and its text form "True" or "False"
                ' is passed to getTermFees.
                If String.IsNullOrEmpty(.DormID) Then
                    hos = False
                Else
                    hos = True
                End If

                ' Only the first row is used; with no rows, AcaTID and hdnTermID stay empty.
                Dim dtt As DataTable = New StudentFees().getCurrentTerm()
                If dtt.Rows.Count > 0 Then
                    Me.txtTerm.Text = dtt.Rows(0).Item("TermName").ToString()
                    Me.txtAccyear.Text = dtt.Rows(0).Item("AcademicYear").ToString()
                    AcaTID = dtt.Rows(0).Item("TermID").ToString()
                    hdnTermID.Value = AcaTID
                End If

                Dim pymt As DataTable = New FeesSetupManager.FeesSetupManager().getTermFees(AcaTID, .FirstClassID, hos.ToString)
                If pymt.Rows.Count > 0 Then
                    txtBalance.Text = pymt.Rows(0).Item("TotalBill").ToString
                    lblBal.Text = "Current Balance"
                Else
                    ' This text sits in txtBalance, so a later Double.Parse of the balance fails
                    ' and is swallowed.
                    txtBalance.Text = "No Fees Set for class (" & txtAccyear.Text & "-" & txtTerm.Text & ")"
                    lblBal.Text = "Fees For Class"
                End If
                txtPmtAmount.Focus()
                pnlPayment.Visible = True
            End With
        Catch
            ' Any failure while loading the student lands here, not only an unknown ID; once the
            ' student was found, the message says the details could not be loaded.
            pnlError.Visible = True
            If loaded Then
                lblError.Text = "Student details could not be loaded. Please try again"
            Else
                lblError.Text = "Student ID could not be found"
            End If
            Exit Sub
        End Try


        ' When it has a row, the CurrentBalance view overrides the balance, class and class ID set
        ' inside the Try; otherwise the balance brought forward is used.
        Dim stdFees As DataTable
        Dim s As New Services.DataUtil
        Dim sq As String = "Select StudentID,ClassID,StudentName,CurrentBalance,ClassName from  myfinance.CurrentBalance where StudentID='" & Replace(txtStudentID.Text, "'", "''") & "'"
        stdFees = s.fetchData(sq, True)
        If stdFees.Rows.Count > 0 Then
            txtBalance.Text = stdFees.Rows(0).Item("CurrentBalance").ToString
            txtClass.Text = stdFees.Rows(0).Item("ClassName").ToString()
            hdnClassID.Value = stdFees.Rows(0).Item("ClassID").ToString()
        Else
            Dim bb As StudentFees = New StudentFees()

            Dim ff As DataTable = bb.getBalBForward(txtStudentID.Text)
            If ff.Rows.Count > 0 Then
                txtBalance.Text = ff.Rows(0).Item("Amount").ToString
                txtClass.Text = ff.Rows(0).Item("ClassName").ToString()
                hdnClassID.Value = ff.Rows(0).Item("ClassID").ToString()
                ' hdnBTermID is set only on this path, and printReceipt prefers it when receipts
                ' are itemized.
                hdnBTermID.Value = ff.Rows(0).Item("TermID").ToString()
                pnlError.Visible = True
                lblError.Text = "This student is not a current student!"
                lblBal.Text = "Balance brought forward"
            Else
                pnlError.Visible = True
                lblError.Text = "This student is not Current for this term"
            End If

        End If

    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        find()
    End Sub
    Protected Sub btnPay_Click(ByVal sender As Object, ByVal e As EventArgs)
        payFees()
    End Sub
    Private Sub payFees()
        Try
            Dim SchoolID As String = New GetUser().SchoolID
            Dim sd As String = txtStudentID.Text.Trim
            ' For example, if Find was run for "s01" and the box now reads "s02", the payment is
            ' refused.
            If Not sd = hdnStudentID.Value Then
                Alert.Show("Please click Find to confirm the Student ID first")
                txtStudentID.Focus()
                Exit Sub
            End If

            With New VelveRia.Classes.Data.School.FeesPayment
                Dim Idd As String = New GenerateID("FPT", "", "FeesPayment", "PaymentID", 4, 10).getID(7, "myfinance")
                ' The receipt number is "CR", then the generated ID from its fifth character on,
                ' then "-" and the current millisecond through prefixZero with width 3. An ID
                ' shorter than four characters throws, and the outer Catch reports a payment
                ' error.
                Dim rno As String = "CR" & Idd.Substring(4)
                rno = rno & "-" & New Utils().prefixZero(Date.Now.Millisecond, 3)
                Dim UserID As String = New GetUser().GetCurrent
                .PaymentID = Idd
                .SchoolID = SchoolID
                .StudentID = sd.ToUpper()
                .TermID = hdnTermID.Value
                ' A payment amount that fails to parse throws here, before Insert, so nothing is
                ' saved.
                .Amount = Double.Parse(txtPmtAmount.Text)
                .Payee = txtpayee.Text
                .PaymentAs = txtPaymentAs.Text
                .PaymentType = drpPaymentType.SelectedValue
                .Credit = True
                ' Joins the picked date with the current time of day.
                .PaymentDate = dbpPaymentDate.SelectedDate.Add(Date.Now.TimeOfDay)
                .ReceiptNo = rno
                .CashierID = UserID
                .BankID = drpBank.SelectedValue
                .PaymentVoucher = txtpaymentVoucher.Text
                Try

                    ' For example, a balance of 500 and a payment of 200 give 300; non-numeric
                    ' balance text leaves Balance unset.
                    .Balance = Double.Parse(txtBalance.Text) - Double.Parse(txtPmtAmount.Text)
                Catch
                End Try

                ' Insert runs before printing, so a failure in printReceipt does not undo the
                ' saved payment.
                .Insert()
                Try
                    printReceipt(rno)
                    Alert.Show("Payment Made Successfully!")
                Catch
                    Alert.Show("Payment saved, but the receipt could not be printed")
                End Try
            End With
            ' Re-running find shows the balance after this payment.
            find()
            ' Reloads this page after one second.
            Response.AddHeader("REFRESH", "1, url='Default.aspx'")
        Catch
            pnlError.Visible = True
            lblError.Text = "Payment Error! Please chack and try again"
        End Try


    End Sub
    Private Sub printReceipt(ByVal ReceiptNo As String)
        Dim yy As Double = 0.0
        Try
            ' If either value fails to parse, yy stays 0 and the receipt shows Bal=0.
            yy = Double.Parse(txtBalance.Text) - Double.Parse(txtPmtAmount.Text)
        Catch
        End Try
        Dim TermID As String = ""
        ' Itemized receipts use the brought-forward term when find set one, otherwise the current
        ' term.
        If StudentFees.isItemized Then
            If Not String.IsNullOrEmpty(hdnBTermID.Value) Then
                TermID = hdnBTermID.Value
            Else
                TermID = hdnTermID.Value
            End If
        Else
            TermID = hdnTermID.Value
        End If
        Dim yrTerm As String = ""
        ' yrTerm takes the selected bank's display text, or stays empty when no bank is chosen.
        If Not String.IsNullOrEmpty(drpBank.SelectedValue) Then
            yrTerm = drpBank.SelectedItem.Text
        End If
        ' The payment amount is parsed again here without a guard, so a value that fails to parse
        ' throws out to payFees, which reports the receipt as not printed, after Insert has
        ' already run.
        Dim rptTable As DataTable = New StudentFees().saveItemized(TermID, hdnTermID.Value, txtStudentID.Text, hdnClassID.Value, Double.Parse(txtPmtAmount.Text), ReceiptNo)
        ' The table is stored on StudentFees itself, not on an instance.
        StudentFees.toItemizedReceipt = rptTable
        Call New StudentFees().saveForRpt(rptTable, txtStudentID.Text.ToUpper, hdnTermID.Value, ReceiptNo, dbpPaymentDate.SelectedDate)
        ' Index 12 makes 13 elements, and each of indexes 0 to 12 is filled below.
        Dim rptParams(12) As String
        rptParams(0) = "PaidBy=" & txtpayee.Text
        ' PaidDate comes from SelectedValue, not from the time-adjusted PaymentDate that was
        ' saved.
        rptParams(1) = "PaidDate=" & dbpPaymentDate.SelectedValue.ToString
        rptParams(2) = "Amount=" & txtPmtAmount.Text
        rptParams(3) = "ReceiptNo=" & ReceiptNo
        rptParams(4) = "Descr=" & txtPaymentAs.Text
        rptParams(5) = "Bal=" & yy
        rptParams(6) = "StudentID=" & txtStudentID.Text.ToUpper
        rptParams(7) = "Name=" & txtName.Text
        rptParams(8) = "Class=" & txtClass.Text
        rptParams(9) = "Term=" & txtTerm.Text
        rptParams(10) = "AcademicYear=" & txtAccyear.Text
        rptParams(11) = "BankName=" & yrTerm
        rptParams(12) = "PaymentVoucher=" & txtpaymentVoucher.Text

        ' The report name follows the same isItemized setting that chose the term above.
        If StudentFees.isItemized Then
            Alert.ShowReport("ItemizedReceipt", rptParams)
        Else
            Alert.ShowReport("Receipt", rptParams)
        End If

    End Sub


    Protected Sub dbpPaymentDate_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim dt As DateTime = dbpPaymentDate.SelectedDate

        Try
            Dim payset As VelveRia.Classes.Data.School.PaymentSettings = VelveRia.Classes.Data.School.PaymentSettings.Get(New GetUser().SchoolID)
            ' The backward check compares the date as first picked against the start of today, the
            ' future check against Date.Now.
            If Not Boolean.Parse(payset.AllowBackDate.ToString) AndAlso dt < Date.Today Then
                ' Both checks test dt, the date as first picked, so resetting the picker here does
                ' not change the future check below.
                dbpPaymentDate.SelectedDate = Date.Now
                lblDateError.Text = "Backward Date not allowed"
            End If
            If Not Boolean.Parse(payset.AllowFutureDate.ToString) AndAlso dt > Date.Now Then
                dbpPaymentDate.SelectedDate = Date.Now
                lblDateError.Text = "Future Date not allowed"
            End If

        Catch

            ' Any failure in loading or parsing the settings resets the date to now and shows no
            ' message.
            dbpPaymentDate.SelectedDate = Date.Now

        End Try

    End Sub
End Class

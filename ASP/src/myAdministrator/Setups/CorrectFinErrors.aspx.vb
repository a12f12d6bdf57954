' Lets an administrator look up a payment by its receipt number, edit the amount and save the
' change together with a correction record. A receipt starting with "cr" is looked up among fees
' payments and any other receipt among other payments, and the choice is kept in a hidden field.
' The find handler also stores the payment's keys in hidden fields. The save handler reads those
' fields on the next postback, so Find must succeed before Save does anything.
Imports VelveRia.Classes.Utilities.Alert
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes

Partial Public Class myAdministrator_Setups_CorrectFinErrors
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Function validateNo() As Boolean
        ' Only the length is checked, so any 12-character text passes, and setPmtType can rely on
        ' at least two characters being present.
        If txtReceiptNO.Text.Length = 12 Then
            Return True
        End If
        Return False
    End Function

    Private Sub setPmtType()
        ' The prefix test ignores case, so "cr", "Cr" and "CR" all select fees payments; any other
        ' prefix falls through to other payments.
        If txtReceiptNO.Text.Substring(0, 2).ToLower = "cr" Then
            hdnPmtType.Value = "CR"
        Else
            hdnPmtType.Value = "OP"
        End If
    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not validateNo() Then
            pnlError.Visible = True
            lblError.Text = "Receipt Nunber is not in correct format!"
            Exit Sub
        End If

        setPmtType()
        Dim schoolId As String = New Utilities.GetUser().SchoolID
        Try
            ' Only the first search match is shown, and its ID and term go into hidden fields for
            ' btnSave_Click.
            If hdnPmtType.Value = "CR" Then
                Dim pmt As New FeesPayment
                pmt.SchoolID = schoolId
                pmt.ReceiptNo = txtReceiptNO.Text
                Dim pmts As FeesPayment() = FeesPayment.Search(pmt)
                If pmts.Length > 0 Then
                    ' Locking the receipt box keeps the shown number tied to the hidden keys that
                    ' the save will use.
                    txtReceiptNO.ReadOnly = True
                    pnlDisplay.Visible = True
                    txtPmtAmount.Text = pmts(0).Amount.ToString
                    txtPaymentAs.Text = pmts(0).PaymentAs
                    txtpayee.Text = pmts(0).Payee
                    drpPaymentType.SelectedValue = pmts(0).PaymentType
                    ' The date is written in the server's default format, and btnSave_Click parses
                    ' this same text back as the old payment date.
                    txtPmtDate.Text = DateTime.Parse(pmts(0).PaymentDate.ToString()).ToString
                    txtCashier.Text = pmts(0).CashierID
                    hdnID.Value = pmts(0).PaymentID
                    ' The student ID is set only on this path because only FeesPayment.Get needs
                    ' it.
                    hdnStdID.Value = pmts(0).StudentID
                    hdnTermID.Value = pmts(0).TermID
                Else
                    pnlError.Visible = True
                    lblError.Text = "Receipt Nunber could not be found!"
                End If
            Else
                Dim othPmt As New OtherPayment
                othPmt.SchoolID = schoolId
                othPmt.ReceiptNo = txtReceiptNO.Text
                Dim othPmts As OtherPayment() = OtherPayment.Search(othPmt)
                If othPmts.Length > 0 Then
                    txtReceiptNO.ReadOnly = True
                    pnlDisplay.Visible = True
                    txtPmtAmount.Text = othPmts(0).Amount.ToString
                    txtPaymentAs.Text = getpaymentType(othPmts(0).PaymentTypeID)
                    txtpayee.Text = othPmts(0).Descr
                    ' Other payments have no stored payment type here, so the drop-down is fixed
                    ' to "Cash".
                    drpPaymentType.SelectedValue = "Cash"
                    txtPmtDate.Text = DateTime.Parse(othPmts(0).PaymentDate.ToString()).ToString
                    txtCashier.Text = othPmts(0).CashierID
                    hdnID.Value = othPmts(0).PaymentID
                    hdnTermID.Value = othPmts(0).TermID
                Else
                    pnlError.Visible = True
                    lblError.Text = "Receipt Nunber could not be found!"
                End If
            End If
        Catch
            pnlError.Visible = True
            lblError.Text = "Unexpected error has occured"
        End Try
    End Sub

    ''' <summary>
    ''' A failed lookup returns Nothing, which leaves the "payment as" box empty instead of aborting
    ''' the find.
    ''' </summary>
    Private Function getpaymentType(ByVal ID As String) As String
        Try
            Dim paymentType As PaymentTypes = PaymentTypes.Get(ID, New Utilities.GetUser().SchoolID)
            Return paymentType.Type
        Catch
            Return Nothing
        End Try

    End Function

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Both hidden keys are filled only by a successful find, so a click before that does
        ' nothing and shows no message.
        If Not String.IsNullOrEmpty(hdnID.Value) AndAlso Not String.IsNullOrEmpty(hdnTermID.Value) Then
            Dim schoolId As String = New Utilities.GetUser().SchoolID
            Try
                Dim correction As New FeesPaymentCorrection
                Dim idGenerator As New Utilities.GenerateID("PTT", "", "FeesPaymentCorrection", "ID", 4, 10)
                ' Each correction gets a new identifier from the generator.
                correction.Id = idGenerator.getID(7, "myfinance")
                correction.CorrectedBy = New Utilities.GetUser().GetCurrent
                correction.ChangeDate = DateTime.Now
                If hdnPmtType.Value = "CR" Then
                    Dim pmt As FeesPayment = FeesPayment.Get(hdnID.Value, hdnStdID.Value, schoolId, hdnTermID.Value)
                    correction.PaymentID = pmt.PaymentID
                    ' The old amount is taken from the stored payment before pmt.Amount is
                    ' overwritten further down, so the record keeps the value from before the
                    ' edit.
                    correction.OldAmount = pmt.Amount
                    ' A non-numeric amount makes Double.Parse throw, and the catch shows the
                    ' generic error, so nothing is saved.
                    correction.NewAmount = Double.Parse(txtPmtAmount.Text)
                    correction.OldPaymentDate = DateTime.Parse(txtPmtDate.Text)
                    correction.ReceiptNo = pmt.ReceiptNo
                    correction.Insert()
                    pmt.Amount = Double.Parse(txtPmtAmount.Text)
                    pmt.Update()
                Else
                    Dim pmt As OtherPayment = OtherPayment.Get(hdnID.Value, schoolId, hdnTermID.Value)
                    correction.PaymentID = pmt.PaymentID
                    correction.OldAmount = pmt.Amount
                    correction.NewAmount = Double.Parse(txtPmtAmount.Text)
                    correction.OldPaymentDate = DateTime.Parse(txtPmtDate.Text)
                    correction.ReceiptNo = pmt.ReceiptNo
                    correction.Insert()
                    pmt.Amount = Double.Parse(txtPmtAmount.Text)
                    pmt.Update()
                End If
                Utilities.Alert.Show("Payment Corrected Successfully!")
                ' The refresh header reloads the page after one second, which clears the read-only
                ' state and the hidden keys.
                Response.AddHeader("REFRESH", "1, url='CorrectFinErrors.aspx'")
            Catch
                pnlError.Visible = True
                lblError.Text = "Unexpected error has occured"
            End Try
        End If
    End Sub
End Class

' Looks up an existing receipt by its number and lets the user correct its recorded amount. The
' Find button checks the number, then sets the payment type from its prefix. It then loads the
' matching other-payment record into the display panel and keeps its payment and term IDs in
' hidden fields. The Save button reads those hidden fields back, so it only acts after a
' successful find. For both payment types, Save first inserts a correction record holding the old
' and new amounts. Only then does it overwrite the payment's amount.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Class myFinance_Setups_CorrectFinErrors
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Accepts only receipt numbers longer than ten characters; a ten-character entry fails and an
    ''' eleven-character one passes.
    ''' </summary>
    Private Function validateNo() As Boolean
        If txtReceiptNO.Text.Length > 10 Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub setPmtType()
        ' The prefix test ignores case, so "Cr…" and "cR…" both give CR and anything else gives
        ' OP.
        If txtReceiptNO.Text.Substring(0, 2).ToLower = "cr" Then
            hdnPmtType.Value = "CR"
        Else
            hdnPmtType.Value = "OP"
        End If
    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        If validateNo() = False Then
            pnlError.Visible = True
            lblError.Text = "Receipt Number is not in correct format!"
            Exit Sub
        End If
        ' Runs only after validateNo has passed, which guarantees at least two characters for the
        ' prefix check.
        setPmtType()
        Dim schoolID As String = (New GetUser).SchoolID
        Try

            Dim receipt As String = txtReceiptNO.Text
            ' CR receipts are not loaded here; only the message is shown and the display panel
            ' stays hidden.
            If hdnPmtType.Value = "CR" Then
                Alert.Show("Use Reverse Payment for Fee reversals")


            Else
                Dim search As New OtherPayment
                search.SchoolID = schoolID
                search.ReceiptNo = receipt
                Dim rec() As OtherPayment = OtherPayment.Search(search)
                If rec.Length > 0 Then

                    ' Locks the receipt number so the record shown cannot be swapped before
                    ' saving.
                    txtReceiptNO.ReadOnly = True
                    pnlDisplay.Visible = True
                    txtPmtAmount.Text = rec(0).Amount.ToString
                    txtPaymentAs.Text = getpaymentType(rec(0).PaymentTypeID)
                    txtpayee.Text = rec(0).Descr
                    drpPaymentType.SelectedValue = "Cash"
                    ' Round-trips the stored date through Date.Parse so it is shown in the server
                    ' culture's default date-time format.
                    txtPmtDate.Text = Date.Parse(rec(0).PaymentDate.ToString()).ToString
                    txtCashier.Text = rec(0).CashierID
                    ' These hidden values are what btnSave_Click uses to reload the record;
                    ' without them Save does nothing.
                    hdnID.Value = rec(0).PaymentID
                    hdnTermID.Value = rec(0).TermID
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
    Private Function getpaymentType(ByVal ID As String) As String
        Try
            ' Any failure in the lookup yields Nothing, which leaves the payment-type box empty
            ' rather than breaking the find.
            Dim item As PaymentTypes = PaymentTypes.Get(ID, (New GetUser).SchoolID)
            Return item.Type
        Catch
            Return Nothing
        End Try
    End Function
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Runs only after a find has stored both the payment and term IDs.
        If Not String.IsNullOrEmpty(hdnID.Value) AndAlso Not String.IsNullOrEmpty(hdnTermID.Value) Then
            Dim schoolID As String = (New GetUser).SchoolID
            Try
                Dim item As New FeesPaymentCorrection
                Dim num As New GenerateID("PTT", "", "FeesPaymentCorrection", "ID", 4, 10)
                item.Id = num.getID(7, "myfinance")
                item.CorrectedBy = (New GetUser).GetCurrent
                item.ChangeDate = Date.Now
                If hdnPmtType.Value = "CR" Then
                    Dim recPmt As FeesPayment
                    recPmt = FeesPayment.Get(hdnID.Value, hdnStdID.Value, schoolID, hdnTermID.Value)
                    item.PaymentID = recPmt.PaymentID
                    item.OldAmount = recPmt.Amount
                    item.NewAmount = Double.Parse(txtPmtAmount.Text)
                    ' The old date comes from the displayed text box, not from the stored record.
                    item.OldPaymentDate = Date.Parse(txtPmtDate.Text)
                    item.ReceiptNo = recPmt.ReceiptNo
                    ' The correction is inserted before the update so it captures the amount
                    ' before it is overwritten.
                    item.Insert()
                    recPmt.Amount = Double.Parse(txtPmtAmount.Text)
                    recPmt.Update()


                Else
                    Dim otherPmt As OtherPayment
                    otherPmt = OtherPayment.Get(hdnID.Value, schoolID, hdnTermID.Value)
                    item.PaymentID = otherPmt.PaymentID
                    item.OldAmount = otherPmt.Amount
                    item.NewAmount = Double.Parse(txtPmtAmount.Text)
                    item.OldPaymentDate = Date.Parse(txtPmtDate.Text)
                    item.ReceiptNo = otherPmt.ReceiptNo
                    item.Insert()
                    otherPmt.Amount = Double.Parse(txtPmtAmount.Text)
                    otherPmt.Update()

                End If
                Alert.Show("Payment Corrected Successfully!")
                ' Reloads the page after one second, clearing the form for the next receipt.
                Response.AddHeader("REFRESH", "1, url='CorrectFinErrors.aspx'")
            Catch
                ' A non-numeric amount or unparsable date also ends here with the generic message.
                pnlError.Visible = True
                lblError.Text = "Unexpected error has occured"
            End Try

        End If
    End Sub
End Class

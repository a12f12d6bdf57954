' Looks up an income receipt for the current user's school, shows its details, and saves a
' corrected amount together with an audit record. Find checks the entered number, searches by
' school and receipt number, fills the display fields and stores the payment and term IDs in
' hidden fields. Save needs those hidden IDs, so a Find must come first. It reloads the stored
' record, records old and new values in an audit object, updates the amount, inserts the audit,
' and then refreshes the page.
Imports VelveRia.Classes.Utilities

Partial Public Class myFund_Correction_Income
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Focus goes to the receipt box only on the first load, so postbacks leave focus where it is.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        If Not Page.IsPostBack Then

            txtReceiptNO.Focus()
        End If
    End Sub

    Private Function validateNo() As Boolean

        Dim retVal As Boolean = True

        ' Only entries longer than 10 characters pass, so a 10-character number returns False and
        ' Find shows the format error.
        If txtReceiptNO.Text.Length > 10 Then
            Return retVal


        Else


            Return False
        End If


    End Function

    Protected Sub btnFind_Click(sender As Object, e As System.EventArgs)

        If Not validateNo() Then
            pnlError.Visible = True
            lblError.Text = "Receipt Number is not in correct format!"
            Exit Sub
        End If
        Dim schoolID As String = New GetUser().SchoolID
        Try

            Dim s As New VelveRia.Classes.Data.School.FundIncomePay

            s.SchoolID = schoolID
            s.ReceiptNo = txtReceiptNO.Text

            ' The object acts as search criteria, filtered by school and receipt number, and only
            ' the first match is shown.
            Dim pmt As VelveRia.Classes.Data.School.FundIncomePay() = VelveRia.Classes.Data.School.FundIncomePay.Search(s)

            If pmt.Length > 0 Then
                ' Locking the receipt box keeps the displayed record matched to the IDs in the
                ' hidden fields.
                txtReceiptNO.ReadOnly = True
                pnlDisplay.Visible = True
                txtPmtAmount.Text = pmt(0).Amount.ToString()

                txtPaymentAs.Text = FieldNames.IncomeType(pmt(0).PaymentTypeID)
                txtpayee.Text = pmt(0).Descr
                drpPaymentType.SelectedValue = "Cash"
                txtPmtDate.Text = Date.Parse(pmt(0).PaymentDate.ToString()).ToString()
                txtCashier.Text = pmt(0).CashierID
                ' The hidden fields carry the record key across the postback to btnSave.
                hdnID.Value = pmt(0).PaymentID
                hdnTermID.Value = pmt(0).TermID
            Else
                pnlError.Visible = True
                lblError.Text = "Receipt Nunber could not be found!"

            End If

        Catch

            pnlError.Visible = True
            lblError.Text = "Unexpected error has occured"


        End Try
    End Sub

    Private Function getpaymentType(ByVal ID As String) As String

        Try
            ' Returns the type text for the current school, or Nothing when no record is found or
            ' the lookup throws.
            Dim paymentType As VelveRia.Classes.Data.School.PaymentTypes = VelveRia.Classes.Data.School.PaymentTypes.Get(ID, New GetUser().SchoolID)


            If Not paymentType Is Nothing Then


                Return paymentType.Type


            End If


        Catch

            Return Nothing
        End Try

        Return Nothing
    End Function

    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs)

        ' Both hidden values are set only by a successful Find, so Save does nothing without one.
        If Not String.IsNullOrEmpty(hdnID.Value) AndAlso Not String.IsNullOrEmpty(hdnTermID.Value) Then

            Dim schoolID As String = New GetUser().SchoolID
            Try


                Dim auditObj As New VelveRia.Classes.Data.School.FundAudit

                ' *************************fundAudit****************************************

                Dim gID As New GenerateID("PTT", "", "FundAudit", "AuditID", 4, 10)
                auditObj.AuditID = gID.getID(7, "myfinance")

                auditObj.EffectedBy = New GetUser().GetUserName
                auditObj.ChangeDate = Date.Now()
                auditObj.AuditType = "Other Income"
                If txtComments.Text.Length > 0 Then
                    auditObj.Comments = txtComments.Text
                End If


                ' *************************fundAudit****************************************
                Dim FundIcom As VelveRia.Classes.Data.School.FundIncomePay = VelveRia.Classes.Data.School.FundIncomePay.Get(hdnID.Value, schoolID, hdnTermID.Value)

                auditObj.PaymentID = FundIcom.PaymentID
                auditObj.OldAmount = FundIcom.Amount
                auditObj.NewAmount = Double.Parse(txtPmtAmount.Text)

                auditObj.OldRecordDate = Date.Parse(txtPmtDate.Text)

                auditObj.ReceiptNo = FundIcom.ReceiptNo

                ' If the amount conversion or the update fails, the method exits before the audit
                ' insert, so no audit row is written.
                Try

                    FundIcom.Amount = New Utils().getDoubleValue(txtPmtAmount)

                    FundIcom.Update()

                Catch
                    VelveRia.Classes.Utilities.Alert.Show("Amount should be figures")
                    Exit Sub


                End Try


                ' The audit row is written only after the update has succeeded.
                auditObj.Insert()
                VelveRia.Classes.Utilities.Alert.Show("Payment Corrected Successfully!")

                ' The page reloads after one second, which clears the form for the next lookup.
                Response.AddHeader("REFRESH", "1, url='Income.aspx'")
            Catch
                pnlError.Visible = True
                lblError.Text = "Unexpected error has occured"
            End Try

        End If

    End Sub

End Class

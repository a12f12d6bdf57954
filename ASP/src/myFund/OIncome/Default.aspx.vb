' Records payments into a school's other income funds, lists them, and shows printable receipts
' for new and earlier payments. On first load the page fills the payment type list, binds the grid
' and sets the payment date to now; changing the type or the grid page rebinds through fillData.
' Saving builds a payment ID and receipt number, stores the payment under the term ID that
' fillData left in the hidden field, then shows a receipt and reloads the page. Selecting a grid
' row rebuilds a receipt from that row's data keys and marks it as a reprint.
Imports VelveRia.Classes

Partial Public Class myFund_OIncome_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' loadCombo runs first so that fillData can read a selected payment type when it
            ' filters the grid.
            loadCombo()
            fillData()
            dbpPaymentDate.SelectedDate = Date.Now()
        End If
    End Sub

    Private Sub fillData()
        'gets all Other funds like (Arrears, SBA 5% etc.) since no STudent is reffered from Other funds
        Dim search As New Data.School.FundIncomePay
        With search
            .SchoolID = New Utilities.GetUser().SchoolID
            ' The current term is stored here as a side effect, and btnSave_Click refuses to save
            ' when this hidden value is empty.
            hdnTermID.Value = (New Utilities.Services.DataUtil).currentTermID
            ' With no type selected, PaymentTypeID keeps its default, so the search is not
            ' narrowed by payment type.
            If Not String.IsNullOrEmpty(dopPaymentType.SelectedValue) Then
                .PaymentTypeID = dopPaymentType.SelectedValue
            End If

            Dim incomeArray() As Data.School.FundIncomePay = Data.School.FundIncomePay.Search(search)
            grd.DataSource = incomeArray
            grd.DataBind()
        End With
    End Sub

    Private Sub loadCombo()
        ' Single quotes in the school ID are doubled before it is joined into the SQL string
        ' literal.
        Dim sql As String = "select TypeID,Type from velveria.FundIncomeTypes " & _
                            " Where SchoolID = '" & New Utilities.GetUser().SchoolID.Replace("'", "''") & "'"
        Call (New Utilities.Utils).PopulateCombos(Me.dopPaymentType, sql)
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index must be set before rebinding, or the grid keeps showing the old page.
        grd.PageIndex = e.NewPageIndex
        Call fillData()
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schid As String = (New Utilities.GetUser().SchoolID)
        Dim id As New Utilities.GenerateID("OFP", "", "FundIncomePay", "PaymentID", 4, 10)
        Dim pmtID As String = id.getID(7, "myfinance")

        'Generate Reciept Number chr(79) = "O" (Other Fund
        Dim receiptNumber As String = "OP" & pmtID.Substring(4)
        receiptNumber += "-" & (New Utilities.Utils).prefixZero(Date.Now().Millisecond, 3)

        'Check if CurrentTerm has been set
        If hdnTermID.Value.Length = 0 Then
            ' The term check comes before the Try, so a missing term produces no record and no
            ' receipt.
            Utilities.Alert.Show("Current Term Not Set")
            Exit Sub
        End If

        Try
            Dim fundPay As New Data.School.FundIncomePay
            With fundPay
                .PaymentID = pmtID
                .SchoolID = schid
                .TermID = hdnTermID.Value
                ' If the amount text is not a number, Double.Parse throws to the outer Catch,
                ' which reports an invalid amount. Any other error while filling the object gets
                ' the same message.
                .Amount = Double.Parse(txtPmtAmount.Text)
                .PaymentTypeID = dopPaymentType.SelectedValue
                .Descr = txtPaymentAs.Text
                .ReceiptNo = receiptNumber
                .CashierID = (New Utilities.GetUser().GetCurrent)
                ' The picked day gets the current clock time, so a date chosen at 00:00 and saved
                ' at 14:30 is stored as that day at 14:30.
                .PaymentDate = dbpPaymentDate.SelectedDate.Add(Date.Now.TimeOfDay())
                Try
                    ' Insert and printing share one Try. A print failure after a successful insert
                    ' gives the same message as a failed insert, so the user is told to check the
                    ' list first.
                    .Insert()
                    'print reciept
                    printReceipt(receiptNumber)
                    ' The refresh header reloads Default.aspx after one second, which clears the
                    ' form and runs the first-load path again.
                    Utilities.Alert.Show("Payment Submited Successfully!")

                    'refresh the page
                    Response.AddHeader("REFRESH", "1, url='Default.aspx'")

                Catch
                    Utilities.Alert.Show("Payment could not be saved or printed. Please check the payment list before trying again.")
                End Try
            End With
        Catch
            Utilities.Alert.Show("Payment not saved. Please enter a valid amount.")
        End Try
    End Sub

    ''' <summary>
    ''' The receipt is built from the form's current values and the school's current term, not from
    ''' the stored record. Each entry is a "Key=Value" string passed to ShowReport.
    ''' </summary>
    Private Sub printReceipt(ByVal ReceiptNo As String)
        'get current term
        Dim yr As String = Utilities.FieldNames.TermAccYear((New Utilities.school((New Utilities.GetUser().SchoolID))).getCurrentTerm)
        Dim trm As String = Utilities.FieldNames.TermName((New Utilities.school((New Utilities.GetUser().SchoolID))).getCurrentTerm)
        Dim rep As String() = _
      {"PaidBy=" & txtPaymentAs.Text, _
       "PaidDate=" & dbpPaymentDate.SelectedValue.ToString, _
       "Amount=" & txtPmtAmount.Text, "ReceiptNo=" & ReceiptNo, _
       "Descr=" & dopPaymentType.SelectedItem.Text, _
       "PmtType=Other", _
       "AcademicYear=" & yr, _
       "Term=" & trm _
       }
        Utilities.Alert.ShowReport("Receipt", rep)
    End Sub

    ''' <summary>
    ''' If the settings lookup or parsing fails, the Catch resets the date to now and shows no
    ''' message.
    ''' </summary>
    Protected Sub dbpPaymentDate_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dt As Date = dbpPaymentDate.SelectedDate
        Try
            Dim sets As Data.School.PaymentSettings = Data.School.PaymentSettings.Get((New Utilities.GetUser().SchoolID))
            ' The backward check compares against the start of today; the future check compares
            ' against the current moment.
            If Boolean.Parse(sets.AllowBackDate.ToString()) = False Then
                If dt < Date.Today Then
                    dbpPaymentDate.SelectedDate = Date.Now()
                    lblDateError.Text = "Backward Date not allowed"
                End If
            End If

            If Boolean.Parse(sets.AllowFutureDate.ToString()) = False Then
                ' When future dates are off, tomorrow at 00:00 is later than now and is reset.
                ' Today at 00:00 is earlier than now and is kept.
                If dt > Date.Now Then
                    dbpPaymentDate.SelectedDate = Date.Now()
                    lblDateError.Text = "Future Date not allowed"
                End If
            End If
        Catch
            dbpPaymentDate.SelectedDate = Date.Now()
        End Try
    End Sub

    Protected Sub dopPaymentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillData()
    End Sub


    ''' <summary>
    ''' The eight data-key values are read by position, so the grid's key order must match indexes 0
    ''' to 7 as used here.
    ''' </summary>
    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        Dim student As String = grd.DataKeys(e.NewSelectedIndex).Values(0).ToString()
        Dim receiptNo As String = grd.DataKeys(e.NewSelectedIndex).Values(1).ToString()
        Dim paidBy As String = grd.DataKeys(e.NewSelectedIndex).Values(2).ToString()
        Dim pmntType As String = grd.DataKeys(e.NewSelectedIndex).Values(3).ToString()
        Dim pmtTermID As String = grd.DataKeys(e.NewSelectedIndex).Values(4).ToString()
        Dim cashier As String = grd.DataKeys(e.NewSelectedIndex).Values(5).ToString()
        Dim pmntDate As String = grd.DataKeys(e.NewSelectedIndex).Values(6).ToString()
        Dim pmntAmt As String = grd.DataKeys(e.NewSelectedIndex).Values(7).ToString()
        Dim yr As String = Utilities.FieldNames.TermAccYear(pmtTermID)
        Dim trm As String = Utilities.FieldNames.TermName(pmtTermID)

        Dim descr As String = ""
        Try
            ' If the type lookup fails, the description stays empty and the receipt is still
            ' shown.
            Dim payType As Data.School.FundIncomeTypes = Data.School.FundIncomeTypes.Get(pmntType, (New Utilities.GetUser().SchoolID))
            descr = payType.Type
        Catch
        End Try

        ' These are the same keys that printReceipt uses, plus a Reprinted entry that marks the
        ' receipt as a copy.
        Dim rep As String() = _
      {"PaidBy=" & paidBy, _
       "PaidDate=" & pmntDate, _
       "Amount=" & pmntAmt, _
       "ReceiptNo=" & receiptNo, _
       "Descr=" & descr, _
       "PmtType=Other", _
       "AcademicYear=" & yr, _
       "Term=" & trm, _
 "Reprinted=Reprint" _
           }
        Utilities.Alert.ShowReport("Receipt", rep)
    End Sub
End Class

' Records miscellaneous school payments and prints receipts for them. On first load the page fills
' the payment-type list, lists the school's payments in a grid and sets the payment date to now.
' Picking a type re-filters the grid. Saving builds a payment ID and receipt number, inserts the
' payment, shows a receipt from the form values, then reloads the page. Choosing a grid row
' reprints that payment's receipt from the row's data keys. fillData stores the current term ID in
' hdnTermID, which btnSave_Click depends on, so the first load must run fillData before a save can
' succeed.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Public Class myFinance_OtherPayments_OtherPayments
    Inherits BasePage

    Protected hdnID As HiddenField
    Protected hdnTermID As HiddenField
    Protected lbTable As Label
    Protected lblinform As Label
    Protected txtPmtAmount As TextBox
    Protected RangeValidator1 As RangeValidator
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected dopPaymentType As DropDownList
    Protected RequiredFieldValidator4 As RequiredFieldValidator
    Protected txtPaymentAs As TextBox
    Protected lblBeginDate As Label
    Protected dbpPaymentDate As BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator6 As RequiredFieldValidator
    Protected lblDateError As Label
    Protected btnSave As Button
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request, so postbacks keep the user's type selection and entered
        ' values instead of being refilled.
        If Not IsPostBack Then
            loadCombo()
            fillData()

            dbpPaymentDate.SelectedDate = DateTime.Now
        End If
    End Sub

    ''' <summary>
    ''' Searches with a template payment holding the school ID and, when chosen, the type ID. It
    ''' also records the current term in hdnTermID for later saves.
    ''' </summary>
    Private Sub fillData()
        Dim op As New VelveRia.Classes.Data.School.OtherPayment
        op.SchoolID = New GetUser().SchoolID
        hdnTermID.Value = New Utilities.Services.DataUtil().currentTermID()

        ' An empty selection leaves PaymentTypeID unset, so the search is not narrowed by type.
        If Not String.IsNullOrEmpty(dopPaymentType.SelectedValue) Then
            op.PaymentTypeID = dopPaymentType.SelectedValue
        End If

        Dim ops() As VelveRia.Classes.Data.School.OtherPayment = VelveRia.Classes.Data.School.OtherPayment.Search(op)
        grd.DataSource = ops
        grd.DataBind()
    End Sub

    Private Sub loadCombo()
        Dim strSQL As String = "select TypeID,Type from velveria.PaymentTypes  Where SchoolID = '" & New GetUser().SchoolID & "'"
        Dim ut As New Utilities.Utils()
        ut.PopulateCombos(dopPaymentType, strSQL)
    End Sub

    ''' <summary>
    ''' The grid's data source is not kept across postbacks, so the page index is applied and the
    ''' search is run again.
    ''' </summary>
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        fillData()
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schoolID As String = New GetUser().SchoolID
        Dim genID As New GenerateID("OPT", "", "OtherPayment", "PaymentID", 4, 10)
        Dim paymentID As String = genID.getID(7, "myfinance")

        ' Takes paymentID from index 4 onward, then a dash and the current millisecond passed
        ' through prefixZero with width 3. For example, a paymentID of "ABCD1234" gives "OP1234-"
        ' followed by that millisecond text.
        Dim receiptNo As String = "OP" & paymentID.Substring(4) & "-" & New Utils().prefixZero(DateTime.Now.Millisecond, 3)

        ' The ID has already been generated by this point, but nothing is inserted when no current
        ' term was stored.
        If hdnTermID.Value.Length = 0 Then
            Alert.Show("Current Term Not Set")
            Exit Sub
        End If
        ' Lets the Catch tell a failure before the insert, such as an unparsable amount, apart
        ' from one after it, in the receipt or the messages.
        Dim saved As Boolean = False
        Try
            Dim op As New VelveRia.Classes.Data.School.OtherPayment
            op.PaymentID = paymentID
            op.SchoolID = schoolID
            op.TermID = hdnTermID.Value
            ' Double.Parse throws on non-numeric text, which reaches the Catch with saved still
            ' False.
            op.Amount = Double.Parse(txtPmtAmount.Text)
            op.PaymentTypeID = dopPaymentType.SelectedValue
            op.Descr = txtPaymentAs.Text
            op.ReceiptNo = receiptNo
            op.CashierID = New GetUser().GetCurrent
            ' Adds the current time of day to the chosen date before storing it.
            op.PaymentDate = dbpPaymentDate.SelectedDate.Add(DateTime.Now.TimeOfDay)
            op.Insert()
            saved = True

            printReceipt(receiptNo)
            Alert.Show("Payment Submited Successfully!")
            ' Reloads the page after one second, clearing the form for the next entry.
            Response.AddHeader("REFRESH", "1, url='OtherPayments.aspx'")
        Catch
            If saved Then
                Alert.Show("Payment saved, but the receipt could not be printed")
            Else
                Alert.Show("Payment was not saved. Please check the amount and try again")
            End If
        End Try

    End Sub


    ''' <summary>
    ''' Builds the receipt from the form's current values rather than from the stored record. The
    ''' term is looked up through getCurrentTerm, not taken from hdnTermID.
    ''' </summary>
    Private Sub printReceipt(ByVal ReceiptNo As String)
        Dim acYear As String = FieldNames.TermAccYear((New school(New GetUser().SchoolID).getCurrentTerm()))
        Dim term As String = FieldNames.TermName((New school(New GetUser().SchoolID).getCurrentTerm()))
        Dim rptParam As String() = New String() {"PaidBy=" & txtPaymentAs.Text,
                                                 "PaidDate=" & dbpPaymentDate.SelectedValue.ToString,
                                                 "Amount=" & txtPmtAmount.Text,
                                                 "ReceiptNo=" & ReceiptNo,
                                                 "Descr=" & dopPaymentType.SelectedItem.Text,
                                                 "PmtType=Other",
                                                 "AcademicYear=" & acYear,
                                                 "Term=" & term}
        Alert.ShowReport("Receipt", rptParam)
    End Sub


    ''' <summary>
    ''' Checks the picked date against the school's payment settings and resets it to now when a
    ''' rule is broken. Both checks test the originally picked value. The backdate test compares
    ''' with Today at midnight, so any time today passes, while the future test compares with Now.
    ''' If reading or parsing the settings fails, the date is also reset to now.
    ''' </summary>
    Protected Sub dbpPaymentDate_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selectedDate As DateTime = dbpPaymentDate.SelectedDate
        Try
            Dim ps As VelveRia.Classes.Data.School.PaymentSettings = VelveRia.Classes.Data.School.PaymentSettings.Get(New GetUser().SchoolID)
            If Boolean.Parse(ps.AllowBackDate.ToString) = False Then
                If selectedDate < DateTime.Today Then
                    dbpPaymentDate.SelectedDate = DateTime.Now
                    lblDateError.Text = "Backward Date not allowed"
                End If
            End If

            If Boolean.Parse(ps.AllowFutureDate.ToString) = False Then
                If selectedDate > DateTime.Now Then
                    dbpPaymentDate.SelectedDate = DateTime.Now
                    lblDateError.Text = "Future Date not allowed"
                End If

            End If
        Catch
            dbpPaymentDate.SelectedDate = DateTime.Now
        End Try

    End Sub

    Protected Sub dopPaymentType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillData()
    End Sub

    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        ' Data key positions 0 to 7 are read as payment ID, receipt number, payer, type ID, term
        ' ID, cashier, date and amount, so the grid's key order must match.
        Dim pmtID As String = grd.DataKeys(e.NewSelectedIndex).Values(0).ToString
        Dim rptNo As String = grd.DataKeys(e.NewSelectedIndex).Values(1).ToString
        Dim pmtBy As String = grd.DataKeys(e.NewSelectedIndex).Values(2).ToString
        Dim pmtType As String = grd.DataKeys(e.NewSelectedIndex).Values(3).ToString
        Dim termID As String = grd.DataKeys(e.NewSelectedIndex).Values(4).ToString
        Dim CashierID As String = grd.DataKeys(e.NewSelectedIndex).Values(5).ToString
        Dim pmtDate As String = grd.DataKeys(e.NewSelectedIndex).Values(6).ToString
        Dim pmtAmt As String = grd.DataKeys(e.NewSelectedIndex).Values(7).ToString

        Dim acYear As String = FieldNames.TermAccYear((termID))
        Dim term As String = FieldNames.TermName((termID))

        Dim paymenttype As String = ""
        ' If the type lookup fails, Descr stays empty and the receipt is still shown.
        Try
            Dim ptype As VelveRia.Classes.Data.School.PaymentTypes = VelveRia.Classes.Data.School.PaymentTypes.Get(pmtType, New GetUser().SchoolID)
            paymenttype = ptype.Type
        Catch
        End Try

        ' Uses the same parameters as printReceipt, plus Reprinted, which marks this receipt as a
        ' reprint.
        Dim rptParam As String() = New String() {"PaidBy=" & pmtBy,
                                                 "PaidDate=" & pmtDate,
                                                 "Amount=" & pmtAmt,
                                                 "ReceiptNo=" & rptNo,
                                                 "Descr=" & paymenttype,
                                                 "PmtType=Other",
                                                 "AcademicYear=" & acYear,
                                                 "Term=" & term,
                                                 "Reprinted=Reprint"}
        Alert.ShowReport("Receipt", rptParam)
    End Sub
End Class

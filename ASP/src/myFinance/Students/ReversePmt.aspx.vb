' Lets a user find a student's fee payments by student ID or receipt number, reprint a receipt
' from a grid row, or reverse a payment. The school year dropdown drives the term dropdown.
' `fillList` fills the grid from the student ID box, the selected term and the optional receipt
' box. Reprinting reads the selected row's data keys and hands report parameters to
' `Alert.ShowReport`. Reversal deletes the receipt's itemized rows, then its itemized report rows,
' then the payment records, and then refreshes the grid.
Imports System.Web.UI.WebControls

Imports VelveRia.Classes.Utilities

Partial Class myFinance_Students_ReversePmt
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Dropdowns are filled only on the first request, so postbacks do not reset what the user
        ' picked.
        If Not IsPostBack Then
            loadSchoolYear()
            ' Must run after `loadSchoolYear` because it filters terms by the year dropdown's
            ' selected value.
            loadTerms()
        End If
    End Sub
    Private Sub loadSchoolYear()
        Dim schoolID As String = (New GetUser).SchoolID
        ' Single quotes are doubled before being concatenated into the SQL. Sorting by `isCurrent`
        ' descending puts the current year first.
        Dim strSQL As String = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" & Replace(schoolID, "'", "''") & "' order by isCurrent desc"
        Dim u As New Utils
        u.PopulateCombos(dopSchYear, strSQL)
    End Sub
    Private Sub loadTerms()
        ' Cleared first so that changing the year does not leave the previous year's terms in the
        ' list.
        dopTerm.Items.Clear()
        Dim strSQL As String = "select TermID,TermName from velveria.Term where YearID='" & Replace(dopSchYear.SelectedValue, "'", "''") & "' order by isCurrent desc"
        Dim u As New Utils
        u.PopulateCombos(dopTerm, strSQL)
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        ' The grid is bound to a fresh search result rather than stored data, so the list is
        ' queried again before the new page is bound.
        fillList(txtReceiptNo.Text)
        grd.DataBind()
    End Sub
    ''' <summary>
    ''' Builds a search template from school, student and selected term. The receipt number is set
    ''' only when non-empty, so a blank receipt box lists every receipt for that student and term.
    ''' </summary>
    Private Sub fillList(ByVal ReceiptNo As String)
        Dim std As New VelveRia.Classes.Data.School.FeesPayment
        std.SchoolID = (New GetUser).SchoolID
        std.StudentID = txtStudentID.Text
        std.TermID = dopTerm.SelectedValue
        If Not String.IsNullOrEmpty(ReceiptNo) Then
            std.ReceiptNo = ReceiptNo
        End If
        Dim stds() As VelveRia.Classes.Data.School.FeesPayment = VelveRia.Classes.Data.School.FeesPayment.Search(std)
        grd.DataSource = stds
        grd.DataBind()
    End Sub

    Protected Sub btnGetFees_Click(ByVal sender As Object, ByVal e As EventArgs)
        fillList(txtReceiptNo.Text)
    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schoolID As String = (New GetUser).SchoolID
        Try
            ' If `Students.Get` throws, for example for an unknown ID, the display panel stays
            ' hidden and the error panel shows instead.
            Dim stdInfo As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, schoolID)
            pnlDisplay.Visible = True
            txtName.Text = stdInfo.Surname & ", " & stdInfo.FirstName & " " & stdInfo.OtherName
        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try
    End Sub

    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        loadTerms()
    End Sub

    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As GridViewSelectEventArgs)
        Try
            ' Values are read from the row's data keys by position. A balance that is not numeric
            ' makes `Double.Parse` throw, and that falls into the generic error alert.
            Dim schoolID As String = grd.DataKeys(e.NewSelectedIndex).Values(0).ToString()
            Dim adm As String = grd.DataKeys(e.NewSelectedIndex).Values(1).ToString()
            Dim amnt As String = grd.DataKeys(e.NewSelectedIndex).Values(3).ToString()
            Dim dt As String = grd.DataKeys(e.NewSelectedIndex).Values(4).ToString()
            Dim desc As String = grd.DataKeys(e.NewSelectedIndex).Values(5).ToString()
            Dim paidBy As String = grd.DataKeys(e.NewSelectedIndex).Values(6).ToString()
            Dim pTypeID As String = grd.DataKeys(e.NewSelectedIndex).Values(7).ToString()
            Dim bal As Double = Double.Parse(grd.DataKeys(e.NewSelectedIndex).Values(8).ToString())

            'get itemized receipt
            Dim tbl As DataTable = New StudentFees().getItemizedRpt(adm)
            ' The itemized table is placed in shared `StudentFees` state before the report is
            ' shown, so it is available when the report is produced.
            StudentFees.toItemizedReceipt = tbl


            Dim clases As ClassesManager = New ClassesManager
            ' Parameters are passed as `Name=value` strings. `Reprinted` marks the output as a
            ' reprint rather than an original receipt.
            Dim stdParams() As String = _
                       {"PaidBy=" & paidBy, _
                        "PaidDate=" & dt, _
                        "Amount=" & amnt, _
                       "ReceiptNo=" & adm, _
                        "Descr=" & desc, _
                       "Bal=" & bal, _
                        "StudentID=" & txtStudentID.Text, _
                          "Name=" & txtName.Text, _
                        "Class=" & clases.getStdClassName(txtStudentID.Text, schoolID), _
                         "Term=" & FieldNames.TermName(schoolID), _
                         "AcademicYear=" & FieldNames.TermAccYear(schoolID), _
                         "Reprinted=" + "Reprint"}

            ' Chooses between the itemized and plain receipt report.
            If StudentFees.isItemized Then
                Alert.ShowReport("ItemizedReceipt", stdParams)
            Else
                Alert.ShowReport("Receipt", stdParams)
            End If


        Catch
            Alert.Show("Critical Error.Cannot Print this receipt! Please Contact System Administrator")
        End Try

    End Sub

    ''' <summary>
    ''' Child rows are removed before the payment itself. The itemized searches also filter by the
    ''' selected term, while the payment search matches on school, receipt and student only.
    ''' </summary>
    Protected Sub grd_RowDeleting(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim receiptNo As String = grd.DataKeys(e.RowIndex).Values(1).ToString()
        Dim desc As String = grd.DataKeys(e.RowIndex).Values(4).ToString()
        Dim schoolID As String = (New GetUser).SchoolID

        Dim itemized As New VelveRia.Classes.Data.School.ItemizedFeesPayments
        itemized.SchoolID = schoolID
        itemized.StudentID = txtStudentID.Text
        itemized.TermID = dopTerm.SelectedValue
        itemized.ReceiptNo = receiptNo
        Dim items() As VelveRia.Classes.Data.School.ItemizedFeesPayments = VelveRia.Classes.Data.School.ItemizedFeesPayments.Search(itemized)
        For Each child As VelveRia.Classes.Data.School.ItemizedFeesPayments In items
            child.Delete()
        Next
        'delete from rpt table
        Dim itemizedRpt As New VelveRia.Classes.Data.School.ItemizedFeesPaymentsRpt
        itemizedRpt.SchoolID = schoolID
        itemizedRpt.StudentID = txtStudentID.Text
        itemizedRpt.TermID = dopTerm.SelectedValue
        itemizedRpt.ReceiptNo = receiptNo
        Dim itemsR() As VelveRia.Classes.Data.School.ItemizedFeesPaymentsRpt = VelveRia.Classes.Data.School.ItemizedFeesPaymentsRpt.Search(itemizedRpt)
        For Each child As VelveRia.Classes.Data.School.ItemizedFeesPaymentsRpt In itemsR
            child.Delete()
        Next
        Dim delPmt As New VelveRia.Classes.Data.School.FeesPayment
        delPmt.SchoolID = schoolID
        delPmt.ReceiptNo = receiptNo
        delPmt.StudentID = txtStudentID.Text
        Dim pmts() As VelveRia.Classes.Data.School.FeesPayment = VelveRia.Classes.Data.School.FeesPayment.Search(delPmt)
        For Each pmt As VelveRia.Classes.Data.School.FeesPayment In pmts
            pmt.Delete()
        Next
        Alert.Show("Payment Reversed!")
        ' Refreshes the grid so the reversed payment no longer appears.
        fillList(txtReceiptNo.Text)
    End Sub

    Protected Sub btnFindReceipt_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schoolID As String = (New GetUser).SchoolID
        Dim rcptList() As VelveRia.Classes.Data.School.FeesPayment
        Try
            Dim rcpt As New VelveRia.Classes.Data.School.FeesPayment
            rcpt.SchoolID = schoolID
            rcpt.ReceiptNo = txtReceiptNo.Text
            ' The search covers only the school's current term.
            rcpt.TermID = (New school(schoolID)).getCurrentTerm()
            rcptList = VelveRia.Classes.Data.School.FeesPayment.Search(rcpt)
            If rcptList.Length > 0 Then
                txtStudentID.Text = rcptList(0).StudentID
                ' The year is set before `loadTerms` so the term list matches the receipt's year.
                ' The term is selected only afterwards, because `loadTerms` clears the term items.
                ' Setting a value that is not in a list throws, which lands in the catch with the
                ' same not-found message.
                dopSchYear.SelectedValue = FieldNames.TermAccYearID(rcptList(0).TermID)
                loadTerms()
                ' Reuses the student lookup to fill the name box from the student ID just copied
                ' in.
                btnFind_Click(sender, e)

                dopTerm.SelectedValue = rcptList(0).TermID
                fillList(txtReceiptNo.Text)
            Else
                pnlError.Visible = True
                lblError.Text = "Receipt No could not be found"
            End If

        Catch
            pnlError.Visible = True
            lblError.Text = "Receipt No could not be found"
        End Try
    End Sub
End Class

' Finds fund payments for a student and term, or by receipt number, lists them in a paged grid,
' and reprints an itemized receipt for the selected row. The school-year list is filled only on
' the first load, and choosing a year fills the term list. fillList then builds a FundPayment
' search from the student ID box, the selected term and the receipt box. Selecting a grid row
' reads that row's data keys, stores the itemized fee table in StudentFees.toItemizedReceipt and
' passes named parameters to Alert.ShowReport. Failed lookups show a message in pnlError.
Imports System.Data
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Class myFund_Students_Reprint
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

#Region "s"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadSchoolYear()
        End If
    End Sub
    ''' <summary>
    ''' Ordering by isCurrent DESC puts the current year first, and single quotes in the school ID
    ''' are doubled before it is joined into the SQL text.
    ''' </summary>
    Private Sub loadSchoolYear()
        Dim sql As String = "Select YearID," & _
                               "AcademicYear from velveRia.SchoolYear where SchoolID = '" & New GetUser().SchoolID.Replace("'", "''") & "' order by isCurrent DESC"
        Dim ut As New Utils()
        ut.PopulateCombos(Me.dopSchYear, sql)
    End Sub
    ''' <summary>
    ''' The list is cleared first so that terms from a previously chosen year do not remain.
    ''' </summary>
    Private Sub loadTerms()
        dopTerm.Items.Clear()
        Dim RptCriteriaTSql As String = "select TermID,TermName from velveria.Term where YearID='" & dopSchYear.SelectedValue.Replace("'", "''") & "'"
        Dim uTilm As New Utils()
        uTilm.PopulateCombos(dopTerm, RptCriteriaTSql)
    End Sub
    ''' <summary>
    ''' The grid's data is not rebuilt by itself on postback, so the search runs again after the
    ''' page index changes.
    ''' </summary>
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        fillList(txtReceiptNo.Text)
        grd.DataBind()
    End Sub
    ''' <summary>
    ''' Student ID and term come from the form on every call, but the receipt number narrows the
    ''' search only when it is non-empty.
    ''' </summary>
    Private Sub fillList(ByVal ReceiptNo As String)
        Dim pl As New FundPayment()
        pl.SchoolID = New GetUser().SchoolID
        pl.StudentID = txtStudentID.Text
        pl.TermID = dopTerm.SelectedValue
        If Not String.IsNullOrEmpty(ReceiptNo) Then
            pl.ReceiptNo = ReceiptNo
        End If

        Dim RptList() As FundPayment = FundPayment.Search(pl)

        grd.DataSource = RptList
        grd.DataBind()
    End Sub
#End Region
#Region "Events"


    Protected Sub btnGetFees_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        fillList(txtReceiptNo.Text)
    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim gu As New GetUser()
        Dim schID As String = gu.SchoolID

        Try
            ' Any exception from the lookup, such as an unknown ID, is reported as not found.
            Dim stu As Students = Students.Get(txtStudentID.Text, schID)
            pnlDisplay.Visible = True
            txtName.Text = stu.Surname & ", " & stu.FirstName & " " & stu.OtherName

        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try

    End Sub
    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        loadTerms()
    End Sub
    ''' <summary>
    ''' Data keys are read by position: 0 term, 1 receipt, 3 amount, 4 paid date, 5 description, 6
    ''' payer, 7 cashier. Key 2 is not read.
    ''' </summary>
    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        Try
            Dim trmID As String = grd.DataKeys(e.NewSelectedIndex).Values(0).ToString()
            Dim ReceiptNo As String = grd.DataKeys(e.NewSelectedIndex).Values(1).ToString()
            Dim Amount As String = grd.DataKeys(e.NewSelectedIndex).Values(3).ToString()
            Dim PaidDate As String = grd.DataKeys(e.NewSelectedIndex).Values(4).ToString()
            Dim Descr As String = grd.DataKeys(e.NewSelectedIndex).Values(5).ToString()
            Dim paidBy As String = grd.DataKeys(e.NewSelectedIndex).Values(6).ToString()
            Dim searchID As String = grd.DataKeys(e.NewSelectedIndex).Values(7).ToString()
            Dim bal As Nullable(Of Double) = Nothing
            Dim bankID As String = ""
            Dim paymentVoucher As String = ""
            ' Keys 8 to 10 are optional. If the balance text is empty, Double.Parse throws, which
            ' leaves bal as Nothing and bankID and paymentVoucher as empty strings.
            Try
                bal = Double.Parse(grd.DataKeys(e.NewSelectedIndex).Values(8).ToString())
                bankID = grd.DataKeys(e.NewSelectedIndex).Values(9).ToString()
                paymentVoucher = grd.DataKeys(e.NewSelectedIndex).Values(10).ToString()
            Catch

            End Try


            Dim bankName As String = ""
            Dim bank As Banks
            ' If the bank lookup fails, bankName stays empty and the receipt still prints.
            Try
                bank = Banks.Get(bankID, New GetUser().SchoolID)
                bankName = bank.BankName
            Catch

            End Try


            Dim fees As DataTable = (New StudentFees).getFundItemizedRpt(ReceiptNo)

            ' This table is stored before ShowReport is called so that the report has the itemized
            ' rows.
            StudentFees.toItemizedReceipt = fees

            Dim cm As New ClassesManager
            ' Each entry has the form Name=value. A bal of Nothing becomes "Bal=" with an empty
            ' value. Class, term and year are looked up from the row's term ID.
            Dim p() As String = {"PaidBy=" & paidBy, "PaidDate=" & PaidDate, "Amount=" & Amount, "ReceiptNo=" & ReceiptNo, "Descr=" & Descr, "Bal=" & bal _
                                 , "StudentID=" & txtStudentID.Text.ToUpper, "Name=" & txtName.Text, "Class=" & cm.getStdClassName(txtStudentID.Text, trmID), "Term=" & FieldNames.TermName(trmID) _
                                 , "AcademicYear=" & FieldNames.TermAccYear(trmID), "Reprinted=" & "Reprint", "Cashier=" & searchID, "BankName=" & bankName, "PaymentVoucher=" & paymentVoucher, "Sp=Fu"}
            Alert.ShowReport("ItemizedReceipt", p)

        Catch
            ' Any failure above produces this single generic alert.
            Alert.Show("Critical Error.Cannot Print this receipt! Please Contact System Administrator")
        End Try


    End Sub
    ''' <summary>
    ''' The first match fills the form. The year is set from the term's year, and the terms are then
    ''' reloaded so the term can be selected. dopTerm.SelectedValue must come after loadTerms, or
    ''' the term would not yet be in the list. btnFind_Click fills in the student name.
    ''' </summary>
    Protected Sub btnFindReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim gu As New GetUser()
        Dim schID As String = gu.SchoolID
        Try
            Dim PyRpt As New FundPayment()
            PyRpt.SchoolID = schID
            PyRpt.ReceiptNo = txtReceiptNo.Text
            Dim RptList() As FundPayment = FundPayment.Search(PyRpt)
            If RptList.Length > 0 Then
                txtStudentID.Text = RptList(0).StudentID
                dopSchYear.SelectedValue = FieldNames.TermAccYearID(RptList(0).TermID)
                loadTerms()
                btnFind_Click(sender, e)
                dopTerm.SelectedValue = RptList(0).TermID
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
#End Region

End Class

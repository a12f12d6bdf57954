' Lets a user find a student's earlier fee payments and reprint a receipt for one of them. On
' first load the school years fill dopSchYear, and picking a year loads its terms into dopTerm.
' btnFind shows the student's name, and btnGetFees or a receipt search fill the grid through
' FeesPayment.Search. The search reads txtStudentID, dopTerm and txtReceiptNo. Selecting a grid
' row builds report parameters from that row's data keys and shows either the Receipt or the
' ItemizedReceipt report.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes

Public Class myFinance_Students_ReprintReceipt
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lblError As Global.System.Web.UI.WebControls.Label
    Protected pnlError As Global.System.Web.UI.WebControls.Panel
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFind As Global.System.Web.UI.WebControls.Button
    Protected txtReceiptNo As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFindReceipt As Global.System.Web.UI.WebControls.Button
    Protected lblPSchInfo As Global.System.Web.UI.WebControls.Label
    Protected txtName As Global.System.Web.UI.WebControls.TextBox
    Protected lbTitle As Global.System.Web.UI.WebControls.Label
    Protected dopSchYear As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblProg As Global.System.Web.UI.WebControls.Label
    Protected dopTerm As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnGetFees As Global.System.Web.UI.WebControls.Button
    Protected grd As Global.System.Web.UI.WebControls.GridView
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Years are loaded only on the first request, so a postback keeps the year the user picked
        ' instead of rebinding the list. Terms are not loaded here; they appear only after a year
        ' change or a receipt search.
        If Not IsPostBack Then
            Me.loadSchoolYear()
        End If
    End Sub
    Private Sub loadSchoolYear()
        Dim SchoolID As String
        Dim sql As String
        SchoolID = New Utilities.GetUser().SchoolID
        ' Single quotes are doubled so the school ID stays inside the SQL string literal. Sorting
        ' on isCurrent descending puts the current year first, which makes it the initial
        ' selection.
        sql = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" & SchoolID.Replace("'", "''") & "' order by isCurrent DESC"
        Dim utils As New Utils
        utils.PopulateCombos(Me.dopSchYear, sql)
    End Sub

    Private Sub loadTerms()
        ' Clearing first means terms from a previously chosen year cannot stay in the list.
        Me.dopTerm.Items.Clear()
        Dim sql As String
        sql = "select TermID,TermName from velveria.Term where YearID='" & Me.dopSchYear.SelectedValue.Replace("'", "''") & "'"
        Dim utils As New Utils
        utils.PopulateCombos(Me.dopTerm, sql)
    End Sub
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid holds no data across postbacks, so after the page index changes the same search
        ' is run again to refill it.
        grd.PageIndex = e.NewPageIndex
        Me.fillList(txtReceiptNo.Text)
        grd.DataBind()
    End Sub
    ''' <summary>
    ''' Builds the search criteria from the school, the student box and the selected term. The
    ''' receipt number is added only when it is non-empty, so a blank box lists every payment for
    ''' that student and term.
    ''' </summary>
    Private Sub fillList(ByVal ReceiptNo As String)
        Dim fp As New FeesPayment
        fp.SchoolID = New GetUser().SchoolID
        fp.StudentID = txtStudentID.Text
        fp.TermID = Me.dopTerm.SelectedValue
        If Not String.IsNullOrEmpty(ReceiptNo) Then
            fp.ReceiptNo = ReceiptNo
        End If

        Dim fPays() As VelveRia.Classes.Data.School.FeesPayment
        fPays = FeesPayment.Search(fp)
        grd.DataSource = fPays
        grd.DataBind()
    End Sub
    Protected Sub btnGetFees_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.fillList(txtReceiptNo.Text)

    End Sub
    ''' <summary>
    ''' An unknown student ID is expected to make Students.Get throw. Any exception here leads to
    ''' the same "not found" message. A found student is shown as, for example, "Doe, Jane Ann".
    ''' </summary>
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sch As String
        sch = New GetUser().SchoolID
        Try
            Dim student As Data.School.Students
            student = Data.School.Students.Get(txtStudentID.Text, sch)
            pnlDisplay.Visible = True
            txtName.Text = student.Surname & ", " & student.FirstName & " " & student.OtherName

        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try
    End Sub

    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.loadTerms()
    End Sub

    Protected Sub grd_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs)
        Try
            Dim termID As String
            Dim PaidDate As String
            Dim receiptNo As String
            Dim paidAmount As String
            Dim paidBy As String
            Dim descr As String
            Dim CashierID As String
            Dim BankID As String = ""
            Dim PaymentVoucher As String = ""
            Dim balanceNullable As Nullable(Of Double) = New Nullable(Of Double)
            ' The positions follow the grid's data key order: 0 term, 1 receipt, 3 amount, 4 date,
            ' 5 description, 6 payer, 7 cashier, 8 balance, 9 bank, 10 voucher. Position 2 is not
            ' read.
            termID = Me.grd.DataKeys(e.NewSelectedIndex).Values(0).ToString()
            receiptNo = Me.grd.DataKeys(e.NewSelectedIndex).Values(1).ToString()
            paidAmount = Me.grd.DataKeys(e.NewSelectedIndex).Values(3).ToString()
            PaidDate = Me.grd.DataKeys(e.NewSelectedIndex).Values(4).ToString()
            descr = Me.grd.DataKeys(e.NewSelectedIndex).Values(5).ToString()
            paidBy = Me.grd.DataKeys(e.NewSelectedIndex).Values(6).ToString()
            CashierID = Me.grd.DataKeys(e.NewSelectedIndex).Values(7).ToString()
            ' These three share one Try block. If the balance is blank, for example "",
            ' Double.Parse throws. The bank ID and voucher then keep their empty defaults, and the
            ' balance stays null, so "Bal=" is sent with no value.
            Try
                balanceNullable = Double.Parse(Me.grd.DataKeys(e.NewSelectedIndex).Values(8).ToString())
                BankID = Me.grd.DataKeys(e.NewSelectedIndex).Values(9).ToString()
                PaymentVoucher = Me.grd.DataKeys(e.NewSelectedIndex).Values(10).ToString()
            Catch
            End Try
            Dim bankName As String = ""
            Dim bank As Data.School.Banks
            ' If the bank lookup fails, for example when the bank ID is empty, bankName stays
            ' empty and the receipt still prints.
            Try
                bank = Data.School.Banks.Get(BankID, New GetUser().SchoolID)
                bankName = bank.BankName
            Catch
            End Try

            Dim dt As DataTable
            ' The itemized lines for this receipt are stored on StudentFees before the report is
            ' shown. StudentFees.isItemized then chooses between the two report layouts.
            dt = New StudentFees().getItemizedRpt(receiptNo)
            StudentFees.toItemizedReceipt = dt

            Dim cman As New ClassesManager
            ' Each parameter is a "Name=Value" string. Class, term and academic year come from the
            ' selected row's term ID, not from dopTerm. "Reprinted=Reprint" marks the output as a
            ' copy.
            Dim param() As String = {"PaidBy=" & paidBy, "PaidDate=" & PaidDate, "Amount=" & paidAmount, _
                                     "ReceiptNo=" & receiptNo, "Descr=" & descr, "Bal=" & balanceNullable, _
                                     "StudentID=" & Me.txtStudentID.Text.ToUpper(), "Name=" & Me.txtName.Text, _
                                     "Class=" & cman.getStdClassName(Me.txtStudentID.Text, termID), _
                                     "Term=" & FieldNames.TermName(termID), "AcademicYear=" & FieldNames.TermAccYear(termID), "Reprinted=Reprint", _
                                     "Cashier=" & CashierID, "BankName=" & bankName, "PaymentVoucher=" & PaymentVoucher}
            If StudentFees.isItemized() Then
                Alert.ShowReport("ItemizedReceipt", param)
            Else
                Alert.ShowReport("Receipt", param)
            End If
        Catch
            ' Any failure while reading the row or building the report ends here with one generic
            ' alert.
            Alert.Show("Critical Error.Cannot Print this receipt! Please Contact System Administrator")
        End Try

    End Sub

    ''' <summary>
    ''' Searches by school and receipt number only, then fills the form from the first match.
    ''' </summary>
    Protected Sub btnFindReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim School As String
        School = New GetUser().SchoolID
        Try
            Dim fp As New FeesPayment
            fp.SchoolID = School
            fp.ReceiptNo = Me.txtReceiptNo.Text

            Dim fPays() As VelveRia.Classes.Data.School.FeesPayment
            fPays = FeesPayment.Search(fp)
            If fPays.Length > 0 Then
                Me.txtStudentID.Text = fPays(0).StudentID
                ' The year is set from the payment's term. loadTerms must run before
                ' dopTerm.SelectedValue is set, because that term must already be in the list.
                Me.dopSchYear.SelectedValue = FieldNames.TermAccYearID(fPays(0).TermID)
                Me.loadTerms()
                ' Calls the Find handler directly so the student's name is shown. fillList then
                ' limits the grid to this receipt number.
                Me.btnFind_Click(sender, e)
                Me.dopTerm.SelectedValue = fPays(0).TermID
                Me.fillList(txtReceiptNo.Text)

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

' Records fund expenses and lists those of the current term for the user's school. On first load,
' loadCombo fills the expense types and stores the current term ID. fillData then searches and
' binds the grid, and the date picker defaults to now. btnSave_Click builds a FundExpenses from
' the form, inserts it and reloads the page.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports System.Web.UI.WebControls


Public Class myFund_Expense_Default
    Inherits Utilities.BasePage

    Protected hdnID As HiddenField
    Protected hdnTermID As HiddenField
    Protected lbTable As Label
    Protected lblinform As Label
    Protected txtPmtAmount As TextBox
    Protected RangeValidator1 As RangeValidator
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected dopExpenseType As DropDownList
    Protected RequiredFieldValidator4 As RequiredFieldValidator
    Protected txtPaymentAs As TextBox
    Protected txtInvoiceNo As TextBox
    Protected lblBeginDate As Label
    Protected dbpPaymentDate As BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator6 As RequiredFieldValidator
    Protected btnSave As Button
    Protected grd As GridView

    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        If Not IsPostBack Then
            ' loadCombo must run before fillData, because fillData filters on hdnTermID, which
            ' loadCombo sets.
            loadCombo()
            fillData()
            dbpPaymentDate.SelectedDate = Date.Now
        End If
    End Sub

    Private Sub fillData()
        Dim fe As New School.FundExpenses
        Dim g As New Utilities.GetUser
        fe.SchoolID = g.SchoolID

        ' The term comes from the hidden field, whose value is posted back with the form. Paging
        ' therefore keeps searching the same term without asking for it again.
        fe.TermID = hdnTermID.Value
        Dim dat() As School.FundExpenses = School.FundExpenses.Search(fe)
        grd.DataSource = dat
        grd.DataBind()
    End Sub
 
    Private Sub loadCombo()
        Dim cmbSql As String = "select ExpenseTypeID,ExpenseType from myfinance.FundExpTypes  Where SchoolID = '" + Replace(New Utilities.GetUser().SchoolID, "'", "''") + "'"
        Dim c As New Utilities.Utils
        c.PopulateCombos(dopExpenseType, cmbSql)
        hdnTermID.Value = (New Utilities.Services.DataUtil).currentTermID
    End Sub

    Protected Sub grd_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new index is set before rebinding, so the grid shows the requested page of the fresh
        ' results.
        grd.PageIndex = e.NewPageIndex
        fillData()
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs)
        Dim currentTermID As String = ""
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim g As New Utilities.GenerateID("FEX", "", "FundExpenses", "ExpenseID", 4, 10)
        Dim incomeID As String = g.getID(7, "myfinance")
        ' An empty term shows an alert and returns before any expense is built or inserted.
        If hdnTermID.Value.Length > 0 Then
            currentTermID = hdnTermID.Value
        Else
            Utilities.Alert.Show("Current Term Not Set!")
            Exit Sub
        End If

        Try
            Dim fe As New School.FundExpenses
            fe.ExpenseID = incomeID
            fe.SchoolID = schoolID
            fe.TermID = currentTermID
            Try
                fe.Amount = New Utilities.Utils().getDoubleValue(txtPmtAmount)
            Catch ex As Exception
                Utilities.Alert.Show("Amount should be a number")
                Exit Sub
            End Try
            fe.ExpenseTypeID = dopExpenseType.SelectedValue
            fe.Descr = txtPaymentAs.Text
            fe.InvoiceNo = txtInvoiceNo.Text
            fe.CashierID = New Utilities.GetUser().GetCurrent
            ' Keeps the picked day and adds the current time. For example, picking a day at
            ' 14:05:30 stores that day at 14:05:30.
            fe.ExpenseDate = dbpPaymentDate.SelectedDate.Add(Date.Now.TimeOfDay)
            Try
                fe.Insert()

                Utilities.Alert.Show("Expense Submited Successfully!")
                ' The header reloads Default.aspx after one second, leaving time for the alert.
                ' The reload is a fresh request, so Page_Load refills the list, now with the new
                ' entry.
                Response.AddHeader("REFRESH", "1, url='Default.aspx'")
            Catch ex As Exception
                Utilities.Alert.Show("Expense could not be saved!")
            End Try
        Catch ex As Exception

        End Try
    End Sub
End Class

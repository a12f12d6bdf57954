' Records a school expense against the current term. The first load fills the expense-type
' dropdown for the user's school, lists that school's expenses in the grid and sets the payment
' date to now, and paging reruns that search. Save looks up the current term, builds an Expenses
' record with a newly generated ID, inserts it, and has the browser reload the page after one
' second.
Option Strict On
Imports velveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School



Partial Public Class myFinance_Expenses_NewExpense
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            fillData()
            dbpPaymentDate.SelectedDate = DateTime.Now
        End If
    End Sub

    Private Sub fillData()
        ' If the term search throws, the grid is left unbound. If no term is current, TermID is
        ' never set and the search runs with only SchoolID filled in.
        Dim cls As New Expenses
        Dim info As New GetUser
        cls.SchoolID = info.SchoolID
        Dim t As New Term
        t.SchoolID = cls.SchoolID
        t.IsCurrent = True
        Dim ArrayTerms() As Term
        Try
            ArrayTerms = Term.Search(t)
            If ArrayTerms.Length > 0 Then
                cls.TermID = ArrayTerms(0).TermID
            End If

        Catch
            Exit Sub
        End Try



        Dim colExpe() As Expenses = Expenses.Search(cls)
        grd.DataSource = colExpe
        grd.DataBind()
    End Sub

    Private Sub loadCombo()
        Dim sql As String
        Dim u As New GetUser
        ' Single quotes in the school ID are doubled so the value stays inside the SQL string
        ' literal.
        sql = "select ExpenseTypeID,ExpenseType from myfinance.ExpenseTypes  Where SchoolID = '" + Replace(u.SchoolID, "'", "''") + "'"
        Dim util As New Utils()
        util.PopulateCombos(dopExpenseType, sql)
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        Call fillData()
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TermID As String = ""
        Dim u As New GetUser
        Dim sch As String = u.SchoolID
        Dim gID As New GenerateID("EXP", "", "Expenses", "ExpenseID", 4, 10)
        Dim ID As String = gID.getID(7, "myfinance")
        Dim objTerm As New Term
        objTerm.SchoolID = sch
        objTerm.IsCurrent = True
        Dim arrBeg As Term()
        Try
            arrBeg = Term.Search(objTerm)
            ' With no current term found, the user is told and nothing is saved.
            If arrBeg.Length > 0 Then
                TermID = arrBeg(0).TermID
            Else
                Alert.Show("No Current Term is settup")
                Exit Sub
            End If
        Catch
            Alert.Show("No Current Term is settup")
            Exit Sub
        End Try
        Try
            Dim cls As New Expenses
            cls.ExpenseID = ID
            cls.SchoolID = sch
            cls.TermID = TermID
            ' Double.Parse throws on an empty or non-numeric amount, as does any failure in
            ' Insert; both go to the catch below, and nothing after the failing line runs.
            cls.Amount = Double.Parse(txtPmtAmount.Text)
            cls.ExpenseTypeID = dopExpenseType.SelectedValue
            cls.Descr = txtPaymentAs.Text
            cls.InvoiceNo = txtInvoiceNo.Text
            cls.CashierID = u.GetCurrent
            ' The picked day is given the current time: a SelectedDate at midnight plus a time of
            ' day of 14:30:05 gives that day at 14:30:05.
            cls.ExpenseDate = dbpPaymentDate.SelectedDate.Add(DateTime.Now.TimeOfDay)
            cls.Insert()
            Alert.Show("Expense Submited Successfully!")
            ' The REFRESH header tells the browser to reload NewExpense.aspx one second after this
            ' response, which clears the form.
            Response.AddHeader("REFRESH", "1, url='NewExpense.aspx'")
        Catch
            Alert.Show("Expense could not be saved. Please check the amount and try again.")
        End Try

    End Sub


End Class

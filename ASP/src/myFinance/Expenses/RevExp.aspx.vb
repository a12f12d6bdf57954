' Shows the expenses of one chosen expense type for the current user's school and current term in
' a paged grid, and lets a row be reversed by deleting it with an audit entry. Pressing load
' stores the selected type in a hidden field, and fillData reads that field on every bind, so
' paging and refreshes after a reversal keep the same filter. A reversal fetches the full expense
' by its grid keys, records its values in an audit row, then deletes it.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.HR
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities.Services
Imports VelveRia.Classes.Utilities

Partial Public Class myFinance_Expenses_RevExp
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The combo is filled only on the first request; on postbacks it keeps its items and
        ' selection.
        If Not IsPostBack Then

            loadCombo()
        End If
    End Sub

    ''' <summary>
    ''' The filter comes from hdnID rather than the combo, so changing the combo without pressing
    ''' load does not change what paging shows.
    ''' </summary>
    Private Sub fillData()
        Dim ex As New VelveRia.Classes.Data.School.Expenses
        ex.SchoolID = New GetUser().SchoolID
        ex.TermID = New DataUtil().currentTermID
        ex.ExpenseTypeID = hdnID.Value
        Dim exs As VelveRia.Classes.Data.School.Expenses() = Expenses.Search(ex)
        grd.EmptyDataText = "No Record found"
        grd.DataSource = exs
        grd.DataBind()

    End Sub
    ''' <summary>
    ''' Lists only the current school's expense types, with ExpenseTypeID and ExpenseType as the two
    ''' columns.
    ''' </summary>
    Private Sub loadCombo()
        Dim sql As String = "select ExpenseTypeID,ExpenseType from myfinance.ExpenseTypes " & _
                                     " Where SchoolID = '" & New GetUser().SchoolID & "'"

        Call New Utils().PopulateCombos(dopExpenseType, sql)
    End Sub
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index is set before rebinding, or the grid would redraw the old page.
        grd.PageIndex = e.NewPageIndex
        fillData()
        grd.DataBind()
    End Sub

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ExpTypeID As String = dopExpenseType.SelectedValue
        ' With nothing selected, the grid and the stored filter stay as they were.
        If ExpTypeID = "" Then Exit Sub

        hdnID.Value = ExpTypeID
        fillData()

    End Sub
    Protected Sub grd_Reverse(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The grid's data keys are read in order: expense ID first, then term ID.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim TermID As String = grd.DataKeys(e.RowIndex).Values(1).ToString()
        Dim SchoolID As String = New GetUser().SchoolID
        Try
            Dim del As VelveRia.Classes.Data.School.Expenses = VelveRia.Classes.Data.School.Expenses.Get(ID, SchoolID, TermID)

            ' The audit row is inserted before the delete, so if building or inserting it throws,
            ' the outer handler is reached and the expense stays. A failed delete removes it again.
            Dim aud As New VelveRia.Classes.Data.School.GenAudit
            With aud
                .Action = "Deleted"
                .EffectedDate = Date.Now
                .FieldAffect = "ifinance.Expenses"
                .EffectedBy = New GetUser().GetUserName
                ' The details are semicolon-separated Name=value pairs, so the deleted expense's
                ' values can be read back from the audit row.
                .ActionDetails = "ExpID=" & del.ExpenseID & ";Date=" & del.ExpenseDate.ToString & ";Descr= " & del.Descr _
                                    & ";Term=" & del.TermID & ";Invoice=" & del.InvoiceNo & ";Amt=" & del.Amount & _
                                    ";Cashier=" & del.CashierID
                .AuditID = New DataUtil().getAuditID
                .Insert()
            End With

            Try
                del.Delete()
                ' The grid is refreshed only after a successful delete, so on failure it still
                ' shows the row.
                fillData()

            Catch ex As Exception
                Alert.Show("The reversal could not be completed.")
                aud.Delete()
            End Try
        Catch : End Try
    End Sub
End Class

' Lists the current term's fund expenses of one chosen type for the user's school in a grid. The
' type dropdown is filled once, on first load. Changing the selection and clicking find both run
' the same lookup.
Imports VelveRia.Classes.Utilities

Partial Public Class myFund_Correction_Expense
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        If Not Page.IsPostBack Then
            ' Single quotes in the school ID are doubled before it goes into the SQL literal, so
            ' O'Neil becomes O''Neil.
            Dim cmbSql As String = "select ExpenseTypeID,ExpenseType from myfinance.FundExpTypes  Where SchoolID = '" + Replace(New GetUser().SchoolID, "'", "''") + "'"
            Call New Utils().PopulateCombos(dopExType, cmbSql)
        End If
    End Sub

    Protected Sub dopExType_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        fillData()
    End Sub

    Protected Sub btnFind_Click(sender As Object, e As System.EventArgs)
        fillData()
    End Sub

    ''' <summary>
    ''' Lists the current term's expenses of the chosen type.
    ''' </summary>
    Private Sub fillData()
        ' With no type selected, the error panel is shown and no search runs.
        If dopExType.SelectedValue.Length = 0 Then
            pnlError.Visible = True
            lblError.Text = "Select an Expense Type!"
            Exit Sub
        End If
        Dim fe As New VelveRia.Classes.Data.School.FundExpenses
        fe.SchoolID = New GetUser().SchoolID
        fe.TermID = (New VelveRia.Classes.Utilities.Services.DataUtil).currentTermID
        fe.ExpenseTypeID = dopExType.SelectedValue
        Dim dat() As VelveRia.Classes.Data.School.FundExpenses = VelveRia.Classes.Data.School.FundExpenses.Search(fe)
        ' The count comes from the array length that feeds the grid, so it matches the rows shown.
        lblInfo.Text = dat.Length & " expense(s) found"
        grdExp.DataSource = dat
        grdExp.DataBind()
    End Sub

End Class

' Maintains the current school's mappings between fee items and expense types. On first load, both
' drop-downs are filled from school-filtered queries and the grid is bound to the existing
' mappings. Deleting, paging and saving each rebind the grid through fillData, so it always
' reflects the stored data.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Class myFinance_Setups_ExpFeesMap
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            fillData()
        End If
    End Sub
    Private Sub loadCombo()
        ' Single quotes in the school ID are doubled so it stays inside the SQL string literal,
        ' e.g. O'Brien becomes O''Brien.
        Dim sql As String = "select FeesItemID,ItemName from velveria.FeesItems Where SchoolID = '" & (New GetUser).SchoolID.Replace("'", "''") & "'"
        Dim sql2 As String = "select ExpenseTypeID,ExpenseType from myfinance.ExpenseTypes Where SchoolID = '" & (New GetUser).SchoolID.Replace("'", "''") & "'"
        Dim util As New Utils
        util.PopulateCombos(dopFeesItem, sql)
        util.PopulateCombos(dopExpenseType, sql2)
    End Sub
    Private Sub fillData()
        Dim search As New FeesExpenseMatch
        search.SchoolID = (New GetUser).SchoolID
        Dim data As FeesExpenseMatch() = FeesExpenseMatch.Search(search)
        grd.DataSource = data
        grd.DataBind()
    End Sub
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The grid's data keys hold two values, the match ID and the fees item ID, which together
        ' identify the mapping to delete.
        Dim MatchID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim FeesID As String = grd.DataKeys(e.RowIndex).Values(1).ToString
        Dim item As FeesExpenseMatch = FeesExpenseMatch.Get(MatchID, FeesID)
        item.Delete()
        fillData()
    End Sub
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The new page index must be set before rebinding, or the grid would redisplay the old
        ' page.
        grd.PageIndex = e.NewPageIndex
        fillData()
        grd.DataBind()
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schoolID As String = (New GetUser).SchoolID
        Dim newitem As New FeesExpenseMatch
        newitem.SchoolID = schoolID
        newitem.ExpenseType = dopExpenseType.SelectedValue
        newitem.FeesItem = dopFeesItem.SelectedValue
        Try
            ' Tries an update first and inserts only if the update throws; if the insert also
            ' fails, the outer handler shows the alert, and the grid is refreshed either way.
            Try
                newitem.Update()

            Catch
                newitem.Insert()
            End Try
        Catch
            Alert.Show("The mapping could not be saved.")
        End Try
        fillData()
    End Sub
End Class

' Maintains the current user's school's fund items: a grid lists them, a form adds or edits one,
' and grid rows can be deleted. The hidden hdnID field carries the mode across postbacks. When it
' is empty the next save inserts an item with a generated ID; when it is filled the save updates
' that item. Every read and write is limited to the SchoolID from Utilities.GetUser, and each
' change rebinds the grid through fillData.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Partial Class myFund_Setups_fItems
    Inherits Utilities.BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not Page.IsPostBack Then
            fillData()
            ' Any failure in loading the item named by the ID query value is swallowed, leaving a
            ' blank form in insert mode.
            Try
                Dim ID As String = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(ID) Then
                    getDetail(ID)
                End If
            Catch
                ' Relax the query string ID may not be avaialbe
            End Try
            txtItemName.Focus()
        End If

    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID()
        Dim item As School.FundItems = School.FundItems.Get(ID, SchoolID)
        txtItemName.Text = item.ItemName
        txtDescr.Text = item.Descr
        ' Filling hdnID here switches the next save from insert to update.
        hdnID.Value = item.FeesItemID
        txtPriority.Text = item.Priority
    End Sub
#Region "Save Fund Items"
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As New School.FundItems
        item.SchoolID = (New Utilities.GetUser).SchoolID()
        Dim sx As New Utilities.StringFunctions
        If hdnID.Value.Length > 0 Then
            item.FeesItemID = hdnID.Value 'this is a long id, for update
        Else
            ' Generate the ID here
            Dim g As New Utilities.GenerateID("FI", "", "FundItems", "FeesItemID", 3, 4)
            item.FeesItemID = g.getID(2, "velveria")  ' Therefore get the ID automatically
        End If

        item.ItemName = txtItemName.Text
        item.Descr = txtDescr.Text
        ' A blank priority box leaves Priority at whatever a new FundItems holds.
        If txtPriority.Text.Length > 0 Then
            item.Priority = txtPriority.Text.Trim
        End If

        If hdnID.Value.Length <= 0 Then
            item.Insert()
        Else
            item.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        ' Clearing empties hdnID, so the save after an update goes back to insert mode.
        clear()
        fillData()
    End Sub
#End Region
#Region "Delete Fund Items"
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim p As School.FundItems = School.FundItems.Get(ID, SchoolID)
        p.Delete()
        ' If the deleted item is the one loaded in the form, the form is cleared so a later save
        ' cannot update the removed row.
        If hdnID.Value = ID Then
            clear()
        End If
        fillData()
    End Sub
#End Region
#Region "Private Methods for filling, Clearing and getting Data"
    Private Sub fillData()
        Dim item As New School.FundItems
        item.SchoolID = (New Utilities.GetUser).SchoolID
        Dim list As School.FundItems() = School.FundItems.Search(item)
        grd.DataSource = list
        grd.DataBind()
    End Sub
    Private Sub clear()
        hdnID.Value = ""
        txtItemName.Text = ""
        txtDescr.Text = ""
        txtPriority.Text = ""
        txtItemName.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' The grid's data source is set in code, so each page change must re-query and rebind.
    ''' </summary>
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub
End Class

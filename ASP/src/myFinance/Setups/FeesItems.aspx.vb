' Maintains the school's fee items through a form for adding or editing one item and a grid that
' lists them with delete and paging. The hidden ID field sets the mode: when it is empty, the next
' save inserts the item with a newly generated ID, and when it is filled, the save updates that
' item. Opening the page with an ID in the query string loads that item into the form.
Imports System.Data
Imports System.Data.SqlClient
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Class myFinance_Setups_FeesItems
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            ' Any error while loading the requested item is swallowed, so the page still shows the
            ' empty form and the grid.
            Try
                Dim r = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(r) Then
                    getDetail(r)
                End If
            Catch
            End Try
            txtItemName.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim schID As String = (New Utilities.GetUser()).SchoolID
        Dim cat As FeesItems = FeesItems.Get(ID, schID)
        txtItemName.Text = cat.ItemName
        txtDescr.Text = cat.Descr
        hdnID.Value = cat.FeesItemID
        txtPriority.Text = cat.Priority
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cat As FeesItems = New FeesItems
        cat.SchoolID = (New Utilities.GetUser()).SchoolID
        Dim st As New Utilities.StringFunctions
        If (hdnID.Value.Length > 0) Then
            cat.FeesItemID = hdnID.Value
        Else
            'Generate the ID
            Dim newID As New Utilities.GenerateID("FI", "", "FeesItems", "FeesItemID", 3, 4)
            cat.FeesItemID = newID.getID(2, "velveria")
        End If
        cat.ItemName = txtItemName.Text
        cat.Descr = txtDescr.Text

        ' A blank priority is left unassigned, so FeesItems keeps its own value for it.
        If txtPriority.Text.Length > 0 Then
            cat.Priority = txtPriority.Text.Trim
        End If

        ' An empty hidden ID means the freshly generated ID is inserted; otherwise the existing
        ' item is updated.
        If (hdnID.Value.Length <= 0) Then
            cat.Insert()
        Else
            cat.Update()
        End If

        Alert.Show("Saved Successfully")
        ' Clearing resets the hidden ID, so the next save is treated as a new item.
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schID As String = (New Utilities.GetUser()).SchoolID
        Dim cID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim cat As FeesItems = FeesItems.Get(cID, schID)
        cat.Delete()
        ' If the deleted item is open in the form, the form is cleared so a later save does not
        ' update a removed record.
        If hdnID.Value = cID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim qryObj As New FeesItems
        qryObj.SchoolID = (New Utilities.GetUser()).SchoolID
        Dim c() As FeesItems = FeesItems.Search(qryObj)
        grd.DataSource = c
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtItemName.Text = ""
        txtDescr.Text = ""
        txtPriority.Text = ""
        txtItemName.Focus()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid is rebound after the page index changes so that the new page shows.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class

' Lets an administrator list, add, edit and delete fee items for the signed-in user's school.
' Page_Load fills the grid on first load and, when an ID is in the query string, loads that item
' into the form. hdnID links the steps: when empty, btnSave_Click inserts a new item with a
' freshly generated id; when set, it updates that item. After a save or delete the grid is rebound
' from Search.
Imports VelveRia.Classes
Imports System.Data
Imports System.Web.UI.WebControls


Partial Class myAdministrator_Setups_FeesItems
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(sender As Object, e As System.EventArgs)
        If IsPostBack = False Then
            fillData()
            ' Any exception raised while loading the item is caught and ignored, leaving the form
            ' as it is.
            Try
                Dim ID As String = Request.QueryString("ID")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch

            End Try
            txtItemName.Focus()
        End If

    End Sub
    ''' <summary>
    ''' The lookup is scoped to the current user's school; storing the item's id in hdnID is what
    ''' turns the next save into an update.
    ''' </summary>
    Private Sub getDetail(ByVal ID As String)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim fee As Data.School.FeesItems = Data.School.FeesItems.Get(ID, schoolID)
        txtItemName.Text = fee.ItemName
        txtDescr.Text = fee.Descr
        hdnID.Value = fee.FeesItemID


    End Sub

    Protected Sub btnSave_Click(sender As Object, e As System.EventArgs)
        Dim item As New Data.School.FeesItems
        item.SchoolID = (New Utilities.GetUser).SchoolID
        Dim sf As New Utilities.StringFunctions
        ' A non-empty hdnID means the form holds an existing item, so its id is reused; otherwise
        ' a new id is generated.
        If hdnID.Value.Length > 0 Then
            item.FeesItemID = hdnID.Value
        Else
            Dim ID As New Utilities.GenerateID("FI", "", "FeesItems", "FeesItemID", 3, 4)
            item.FeesItemID = ID.getID(2, "velveria")
        End If
        item.ItemName = txtItemName.Text
        item.Descr = txtDescr.Text


        'save
        If hdnID.Value.Length <= 0 Then
            'insert
            item.Insert()
        Else
            'update
            item.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(sender As Object, e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID

        ' Reads the row's first data key, which requires the grid to have DataKeyNames set.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim item As Data.School.FeesItems = Data.School.FeesItems.Get(ID, schoolID)
        item.Delete()
        ' If the deleted item is the one in the form, the form is cleared so a later Save inserts
        ' rather than updating a deleted record.
        If hdnID.Value = ID Then
            clear()
        End If
        fillData()
    End Sub
    Private Sub fillData()
        Dim item As New Data.School.FeesItems
        item.SchoolID = (New Utilities.GetUser).SchoolID
        grd.DataSource = Data.School.FeesItems.Search(item)
        grd.DataBind()


    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        ' Only data rows get the hover colour; the row's previous background is saved on the
        ' element and put back on mouseout.
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
    Private Sub clear()
        hdnID.Value = ""
        txtItemName.Text = ""
        txtDescr.Text = ""
        txtItemName.Focus()

    End Sub
End Class

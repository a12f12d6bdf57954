Imports Microsoft.VisualBasic
Imports VelveRia

Partial Class myAdministrator_Users_ViewParents
    Inherits VelveRia.Classes.Utilities.BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillUsers()
        End If

    End Sub

    ''' <summary>
    ''' The results are always limited to the Parent profile. Non-empty filter text goes into
    ''' UserID, and the empty-grid message shows whether a filter was used.
    ''' </summary>
    Private Sub fillUsers()

        Dim ProfileID As String = "Parent"


        Dim Filter As New Classes.Data.School.Users
        Filter.ProfileID = ProfileID
        If txtFilter.Text.Length > 0 Then
            Filter.UserID = txtFilter.Text
            grdViewAllUsers.EmptyDataText = "No Parent(s) for the filter"
        Else
            grdViewAllUsers.EmptyDataText = "No Parent(s)"
        End If

        Dim Users As Classes.Data.School.Users() = classes.Data.School.Users.Search(Filter)

        grdViewAllUsers.DataSource = Users
        grdViewAllUsers.DataBind()

    End Sub

    Protected Sub grd_NextPage(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The filter is read again from txtFilter, so the next page uses the box's current text.
        grdViewAllUsers.PageIndex = e.NewPageIndex
        Call fillUsers()
    End Sub

    ''' <summary>
    ''' This button has no ValidationGroup, so the required validator on txtFilter does not block
    ''' it.
    ''' </summary>
    Protected Sub btnClearFilter_Click(sender As Object, e As System.EventArgs)
        txtFilter.Text = ""
        Call fillUsers()
    End Sub

    Protected Sub btnFilter_Click(sender As Object, e As System.EventArgs)
        Call fillUsers()
    End Sub
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The old colour is kept on the element so onmouseout can restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

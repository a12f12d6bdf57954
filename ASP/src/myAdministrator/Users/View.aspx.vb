Imports Microsoft.VisualBasic
Imports VelveRia

Partial Class myAdministrator_Users_View
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
        End If

    End Sub

    Private Sub loadCombo()
        Dim u As New Classes.Utilities.Utils
        ' Only profiles flagged seenByAdmin = 'True' are offered.
        Dim sql As String = "Select ProfileID, DesiredName from velveRia.Profiles where seenByAdmin = 'True'"
        u.PopulateCombos(drpProfile, sql)
    End Sub

    Protected Sub drpProfile_SelectedIndexChanged(sender As Object, e As System.EventArgs)
        Dim ProfileID As String = drpProfile.SelectedValue
        ' A blank selection leaves the grid as last bound rather than clearing it.
        If ProfileID <> "" Then
            fillUsers(ProfileID)
        End If
    End Sub

    ''' <summary>
    ''' The grid is first bound only when a profile is picked.
    ''' </summary>
    Private Sub fillUsers(profileID As String)
        Dim Filter As New Classes.Data.School.Users
        Filter.ProfileID = profileID

        Dim Users As Classes.Data.School.Users() = classes.Data.School.Users.Search(Filter)

        grdViewAllUsers.DataSource = Users
        grdViewAllUsers.DataBind()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The old colour is kept on the element so onmouseout can restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

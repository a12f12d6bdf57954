Imports System.Web.UI.WebControls

Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities


Partial Public Class myAdministrator_Users_ManAccounts_Staff
    Inherits BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not IsPostBack) Then
            FillData()
        End If
    End Sub
    Private Sub FillData()
        Dim __staff As New VelveRia.Classes.Data.School.Users
        __staff.ProfileID = "Teacher"
        Dim __staffs() As VelveRia.Classes.Data.School.Users
        __staffs = VelveRia.Classes.Data.School.Users.Search(__staff)
        grdView.DataSource = __staffs
        grdView.DataBind()
    End Sub
    Protected Sub grd_OnDelete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' RowIndex counts rows on the current page only, and DataKeys holds one UserId per row.
        Dim __userid As String = grdView.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim __user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.Get(__userid)
            ' Failure to load or delete the preferences is ignored, so the account itself is still
            ' deleted.
            Try
                Dim __prefer As VelveRia.Classes.Data.School.UserPrefer = VelveRia.Classes.Data.School.UserPrefer.Get(__userid)
                __prefer.Delete()
            Catch
            End Try
            __user.Delete()
            Alert.Show("Staff Account Deleted!!!")
        Catch
            Alert.Show("Deletion Error!!!")
        End Try
        ' Rebinds after success or failure so the grid shows the accounts that remain.
        FillData()
    End Sub
    Protected Sub grdView_OnPage(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grdView.PageIndex = e.NewPageIndex
        FillData()
    End Sub

End Class

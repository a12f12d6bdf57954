' Lists user accounts in a grid by searching with ProfileID "Administrator", and on first load
' also shows how many users are online. Deleting a grid row looks up that account by its data key,
' deletes it, and then calls fillData to search and rebind again, so the grid shows the list after
' the delete.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Security
Imports VelveRia.Classes.Data.School

Public Class iAdmin_Users_View
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnProfile As HiddenField
    Protected grd As GridView
    Protected lblUsersOnline As Label

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(sender As Object, e As EventArgs)
        ' Postbacks such as a row delete skip this block, so the online count is not recounted
        ' then.
        If Not IsPostBack Then
            Dim sysUsersProvider As New SysUsers()
            Dim usersOnline As Integer = sysUsersProvider.GetNumberOfUsersOnline()
            lblUsersOnline.Text = "Current Online Users:- " & usersOnline
            fillData()
        End If
    End Sub

    Protected Sub grd_Delete(sender As Object, e As GridViewDeleteEventArgs)
        ' The row's first DataKeys value is the key passed to Users.Get, so the grid needs
        ' DataKeyNames set.
        Dim key As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim user As VelveRia.Classes.Data.School.Users = VelveRia.Classes.Data.School.Users.[Get](key)
        ' Any failure in Delete is reported to the admin, and the grid is still rebuilt below, so an account
        ' that could not be deleted simply stays in the list.
        Try
            user.Delete()
        Catch
            Alert.Show("The user could not be deleted.")
        End Try

        fillData()
    End Sub

    Private Sub fillData()
        Dim filter As New VelveRia.Classes.Data.School.Users()
        ' The search is driven by a Users object used as a filter, here carrying only the
        ' "Administrator" profile.
        filter.ProfileID = "Administrator"
        Dim items As VelveRia.Classes.Data.School.Users() = VelveRia.Classes.Data.School.Users.Search(filter)
        ' Every call binds a fresh search result, which is how a deleted account drops out of the
        ' grid.
        grd.DataSource = items
        grd.DataBind()
    End Sub
End Class

' Lists locked-out users and unlocks the ones the administrator ticks. The grid is filled from
' Users.Search with IsLockedOut set, on the first request and again after every unlock pass.
Imports VelveRia.Classes
Imports System.Web.UI.WebControls

Public Class myAdministrator_Users_locked
    Inherits Utilities.BasePage

    Protected grd As GridView
    Protected btnUnlock As Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then
            fillLockedUsers()
        End If
    End Sub

    Private Sub fillLockedUsers()
        Dim objUsers As New Data.School.Users
        objUsers.IsLockedOut = True

        Dim users() As Data.School.Users = Data.School.Users.Search(objUsers)
        grd.EmptyDataText = "No Locked Out User"
        grd.DataSource = users
        grd.DataBind()
    End Sub

    Protected Sub btnUnlock_Click(sender As Object, e As System.EventArgs)
        Dim sysUsers As New VelveRia.Classes.Security.SysUsers
        ' Each row's chkUnlock check box decides whether that user is unlocked. The user ID is
        ' read from the first cell's text, so that column must stay first and render plain text.
        For k As Integer = 0 To grd.Rows.Count - 1
            Dim gr As GridViewRow = grd.Rows(k)
            Dim unlock As Boolean = CType(gr.FindControl("chkUnlock"), CheckBox).Checked
            Dim userID As String = grd.Rows(k).Cells(0).Text
            If unlock Then
                sysUsers.UnlockUser(userID)
            End If
        Next
        ' Reloads the grid from the data store after the pass.
        fillLockedUsers()
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

End Class

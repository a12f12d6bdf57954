' Maintains the class groups of the signed-in user's school: it lists them in a grid, loads one
' into the edit form when an ID arrives in the query string, saves new or edited entries and
' deletes rows from the grid. The hidden field hdnID carries the group being edited, and an empty
' value means the next save inserts. After a save the form is cleared and the grid rebound.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Public Class myAdministrator_Setups_ClassGroup
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As HiddenField
    Protected lbTable As Label
    Protected lblinform As Label
    Protected lbTitle As Label
    Protected txtGroup As TextBox
    Protected btnSave As Button
    Protected grd As GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request, so postbacks do not overwrite what the user typed.
        If Not IsPostBack Then

            fillData()
            ' Any failure while loading the requested group is swallowed, which leaves an empty
            ' form ready for a new entry.
            Try
                Dim ID As String = Request.QueryString("ID")
                If Not ID Is Nothing AndAlso ID.Length > 0 Then
                    Call getDetail(ID)
                End If
            Catch

            End Try

            txtGroup.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim s As School.ClassGroups = School.ClassGroups.Get(ID, schoolID)
        txtGroup.Text = s.Description
        hdnID.Value = s.GroupID
    End Sub

    Private Sub fillData()
        Dim s As New School.ClassGroups

        s.SchoolID = (New Utilities.GetUser).SchoolID
        Dim ClassGroup() As School.ClassGroups = School.ClassGroups.Search(s)
        grd.DataSource = ClassGroup
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtGroup.Text = ""
        txtGroup.Focus()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As New School.ClassGroups
        s.SchoolID = (New Utilities.GetUser).SchoolID
        Dim str As New Utilities.StringFunctions

        ' A non-empty hdnID means an existing group is loaded, so its ID is kept and the check
        ' below chooses Update.
        If hdnID.Value.Length > 0 Then
            s.GroupID = hdnID.Value
        Else

            ' A new ID is generated only when no group is loaded.
            Dim GenerateID As New Utilities.GenerateID("CG", "", "ClassGroups", "GroupID", 3, 4)
            s.GroupID = GenerateID.getID(2, "velveria")
        End If
        s.Description = txtGroup.Text

        If hdnID.Value.Length <= 0 Then
            s.Insert()

        Else
            s.Update()

        End If
        Utilities.Alert.Show("Saved Successfully")
        Call clear()
        Call fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        ' The first data key of the clicked row is taken as the group ID.
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim s As School.ClassGroups = School.ClassGroups.Get(ID, schoolID)
        s.Delete()
        ' The form is cleared only if the deleted group was the one being edited, so a later save
        ' cannot target it.
        If hdnID.Value = ID Then
            Call clear()
        End If
        Call fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)

        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Data rows only: the current background is saved on hover and restored on mouse-out.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

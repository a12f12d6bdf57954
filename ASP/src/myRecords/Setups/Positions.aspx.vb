' Adds, edits and deletes the current school's staff positions. The grid is loaded on the first
' request, and a PosID query string value preloads that position into the form. The hidden ID
' field decides whether saving updates that position or inserts a new one with a generated ID.
' After each save or delete the grid is rebound. The form is cleared after a save, or when the row
' being edited is deleted.
Imports System.Data.SqlClient

Public Class myRecords_Setups_Positions
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected lbTitle As System.Web.UI.WebControls.Label
    Protected txtPosition As System.Web.UI.WebControls.TextBox
    Protected reqDorm As System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblTeach As System.Web.UI.WebControls.Label
    Protected radTeach As System.Web.UI.WebControls.RadioButtonList
    Protected reqTeach As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grd As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            fillData()
            ' Any failure while loading the requested position is ignored, so the page still
            ' renders and takes focus in the name box.
            Try
                Dim posID As String = Request.QueryString("PosID")
                If Not String.IsNullOrEmpty(posID) Then
                    getPos(posID)
                End If
            Catch
            End Try
            txtPosition.Focus()
        End If

    End Sub

    Private Sub getPos(ByVal posID As String)
        Dim schoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim pos As VelveRia.Classes.Data.School.StaffPositions = VelveRia.Classes.Data.School.StaffPositions.Get(posID, schoolID)
        txtPosition.Text = pos.Position
        ' Teach is lowered to match the radio list's item values, which Convert.ToBoolean in
        ' btnSave_Click turns back into a Boolean.
        radTeach.SelectedValue = pos.Teach.ToString.ToLower

        ' Keeping the ID in the hidden field makes the next save update this position instead of
        ' inserting a new one.
        hdnID.Value = pos.PosID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim pos As New VelveRia.Classes.Data.School.StaffPositions
        Dim sf As New VelveRia.Classes.Utilities.StringFunctions
        Dim schoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        pos.SchoolID = schoolID

        ' A non-empty hidden ID means an existing position is being edited, so it keeps its ID.
        If hdnID.Value.Length > 0 Then
            pos.PosID = hdnID.Value
        Else
            ' A new position gets its ID from GenerateID over the StaffPositions table's PosID
            ' column.
            Dim g As New VelveRia.Classes.Utilities.GenerateID("P", "", "StaffPositions", "PosID", 2, 4)
            pos.PosID = g.getID(3, "velveria")
        End If

        pos.Position = sf.Title(txtPosition.Text)
        pos.Teach = System.Convert.ToBoolean(radTeach.SelectedValue)
        ' The hidden field is tested again instead of pos.PosID, because PosID has been filled in
        ' both branches by now.
        If hdnID.Value.Length <= 0 Then
            pos.Insert()
        Else
            pos.Update()
        End If
        fillData()
        clear()
    End Sub
    Private Sub fillData()
        Dim ses As New VelveRia.Classes.Data.School.StaffPositions
        ses.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim ar As VelveRia.Classes.Data.School.StaffPositions() = VelveRia.Classes.Data.School.StaffPositions.Search(ses)
        grd.DataSource = ar
        grd.DataBind()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = (New VelveRia.Classes.Utilities.GetUser).SchoolID
        Dim pos As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim p As VelveRia.Classes.Data.School.StaffPositions = VelveRia.Classes.Data.School.StaffPositions.Get(pos, schoolID)
        p.Delete()
        ' Clearing the form when the loaded position is deleted stops a later save from updating a
        ' row that no longer exists.
        If hdnID.Value = pos Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtPosition.Text = ""
        txtPosition.Focus()
        radTeach.ClearSelection()
    End Sub
End Class

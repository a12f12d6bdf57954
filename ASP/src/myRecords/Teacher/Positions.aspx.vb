' Manages the current school's staff positions on one page. The grid lists them, and the edit link
' reloads the page with a PosID to fill the form. Save inserts or updates depending on whether
' hdnID holds an ID; hdnID is the only edit state, and clear empties it so the next save inserts.
Imports VelveRia.Classes

Partial Class myRecords_Teacher_Positions
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            Try
                Dim posID As String = Request.QueryString("PosID")
                ' Any error while loading the position is ignored, leaving the form empty for a
                ' new entry.
                If Not String.IsNullOrEmpty(posID) Then getPos(posID)
            Catch
            End Try
            txtPosition.Focus()
        End If

    End Sub
    Private Sub getPos(ByVal posID As String)
        Dim user As New Utilities.GetUser
        Dim p As Data.School.StaffPositions = Data.School.StaffPositions.Get(posID, user.SchoolID)
        txtPosition.Text = p.Position
        hdnID.Value = p.PosID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim v As New Data.School.StaffPositions
        Dim f As New Utilities.StringFunctions
        Dim user As New Utilities.GetUser
        Dim schoolid As String = user.SchoolID
        v.SchoolID = schoolid
        If hdnID.Value.Length > 0 Then
            v.PosID = hdnID.Value
        Else
            ' Only new positions get an ID from GenerateID; existing ones keep the ID taken from
            ' hdnID.
            Dim genID As Utilities.GenerateID = New Utilities.GenerateID("P", "", "StaffPositions", "PosID", 2, 4)
            v.PosID = genID.getID(3, "velveria")
        End If
        v.Position = f.Title(txtPosition.Text)

        'save or update
        If hdnID.Value.Length <= 0 Then
            v.Insert()
        Else
            v.Update()
        End If
        ' Rebinding and then clearing shows the saved row and returns the form to insert mode.
        fillData()
        clear()
    End Sub
    Private Sub fillData()
        Dim p As New Data.School.StaffPositions
        Dim user As New Utilities.GetUser
        ' Only SchoolID is set on the search item, so the grid lists that school's positions.
        p.SchoolID = user.SchoolID
        Dim arrV As Data.School.StaffPositions() = Data.School.StaffPositions.Search(p)
        grd.DataSource = arrV
        grd.DataBind()
    End Sub


    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim user As New Utilities.GetUser
        Dim schoolid As String = user.SchoolID
        ' The key comes through the grid's DataKeyNames; e.RowIndex is the row whose delete button
        ' was clicked.
        Dim vID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim p As Data.School.StaffPositions = Data.School.StaffPositions.Get(vID, schoolid)
        p.Delete()
        ' If the deleted position was loaded for editing, the form is reset so a later save does
        ' not try to update a removed record.
        If hdnID.Value = vID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtPosition.Text = ""
        txtPosition.Focus()
    End Sub
End Class

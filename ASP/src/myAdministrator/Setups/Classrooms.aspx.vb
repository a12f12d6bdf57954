' Lists, creates, edits and deletes the classrooms of the signed-in user's school. fillData binds
' the grid from a search by school ID and runs again after every change. hdnID holds the RoomID
' being edited: getDetail sets it from the ID query value, and clear empties it. btnSave_Click
' inserts when hdnID is empty and updates otherwise.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports System.Web.UI.WebControls

Partial Public Class myAdministrator_Setups_Classrooms
      Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            ' An exception while loading the detail is swallowed, so the form stays unfilled but
            ' usable.
            Try
                Dim ID = Request.QueryString("ID")
                ' With no ID in the query string the detail load is skipped and the form opens
                ' blank.
                If Not String.IsNullOrEmpty(ID) Then
                    getDetail(ID)
                End If
            Catch
            End Try
            txtTitle.Focus()
        End If

    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = New GetUser().SchoolID
        Dim r As ClassRooms = ClassRooms.Get(SchoolID, ID)
        txtTitle.Text = r.Title
        txtSeats.Text = r.NoSeats.ToString
        txtDesc.Text = r.Descr
        ' Filling hdnID switches the next save from Insert to Update.
        hdnID.Value = r.RoomID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim r As New ClassRooms
        r.SchoolID = New GetUser().SchoolID

        Dim s As New StringFunctions
        If hdnID.Value.Length > 0 Then
            r.RoomID = hdnID.Value
        Else
            ' Only new rooms get a generated RoomID; an edited room keeps its own.
            Dim n As New GenerateID("R", "", "Classrooms", "RoomID", 2, 4)
            r.RoomID = n.getID(3, "velveria")
        End If

        r.Title = s.Title(txtTitle.Text)
        r.Descr = s.Title(txtDesc.Text)
        ' Empty or non-numeric seat text raises FormatException here, before any insert or update.
        r.NoSeats = Int32.Parse(txtSeats.Text)

        If hdnID.Value.Length <= 0 Then
            r.Insert()
        Else
            r.Update()
        End If
        Alert.Show("Saved Successfully")
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = New GetUser().SchoolID
        ' The first data key of the clicked row is taken as the RoomID.
        Dim RoomID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim r As ClassRooms = ClassRooms.Get(SchoolID, RoomID)
        r.Delete()
        ' If the deleted room is the one open in the form, the form is cleared so that a later
        ' save does not Update the removed row.
        If hdnID.Value = RoomID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim r As New ClassRooms
        r.SchoolID = New GetUser().SchoolID
        Dim a() As ClassRooms = ClassRooms.Search(r)
        grd.DataSource = a
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtTitle.Text = ""
        txtDesc.Text = ""
        txtSeats.Text = ""
        txtTitle.Focus()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid is bound again after the page index changes so that the new page shows its
        ' rows.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub
End Class

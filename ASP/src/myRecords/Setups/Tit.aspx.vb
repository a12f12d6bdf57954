' Maintains the list of titles. The grid shows all titles, saving inserts the trimmed text, and
' the delete button removes the chosen row. Every save or delete rebinds the grid from a fresh
' search, so the grid shows the stored data after each change.
Imports System.Data.SqlClient
Imports VelveRia.classes

Public Class myRecords_Setups_Tit
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected txtTitle As System.Web.UI.WebControls.TextBox
    Protected reqTit As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grd As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            fillData()
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim tit As New VelveRia.Classes.Data.School.Titles() With {.Title = txtTitle.Text.Trim()}
        Try
            tit.Insert()
        Catch
            VelveRia.Classes.Utilities.Alert.Show("Title Not Save!")
        End Try
        ' The form is cleared and the grid reloaded even when the insert failed, so the typed
        ' title is not kept.
        clear()
        fillData()

    End Sub

    Private Sub fillData()
        Dim ar As VelveRia.Classes.Data.School.Titles() = VelveRia.Classes.Data.School.Titles.Search()
        ' Setting the empty text ensures an empty search result shows a message instead of no grid
        ' at all.
        grd.EmptyDataText = "No Record Found"
        grd.DataSource = ar
        grd.DataBind()
    End Sub

    Protected Sub grd_RowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The first data key is passed to Titles.Get as a string, with no integer parsing.
        Dim titID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim title As VelveRia.Classes.Data.School.Titles = VelveRia.Classes.Data.School.Titles.Get(titID)
            title.Delete()
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show("Title Not Deleted!")
        End Try
        fillData()
    End Sub


    Private Sub clear()
        txtTitle.Text = ""
        txtTitle.Focus()
    End Sub
End Class

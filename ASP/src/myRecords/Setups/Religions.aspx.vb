' Lists all religions in a grid, adds new ones with a sort order and deletes them from the grid,
' rebinding after each change. Names are title-cased before saving. A sort order that is not a
' whole number, or a failed insert, stops the save with an alert and keeps the form as typed.
Imports System.Data.SqlClient

Public Class myRecords_Setups_Religions
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected txtReligion As System.Web.UI.WebControls.TextBox
    Protected reqRel As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtSIndex As System.Web.UI.WebControls.TextBox
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grdReligion As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            fillReligion()
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim sf As New VelveRia.Classes.Utilities.StringFunctions
        Dim rel As New VelveRia.Classes.Data.School.Religion() With {.ReligionProperty = sf.Title(txtReligion.Text)}

        Try
            rel.SortOrder = (New VelveRia.Classes.Utilities.Utils).getIntValue(txtSIndex)

        Catch
            VelveRia.Classes.Utilities.Alert.Show("Sort Order must be a whole Number")
            Return
        End Try
        Try
            rel.Insert()
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show("The religion could not be saved.")
            ' Returning here keeps the typed values for another try and skips both clearing the
            ' form and reloading the grid.
            Return
        End Try
        clear()
        ' fill grid
        fillReligion()

    End Sub

    Private Sub fillReligion()
        Dim ar As VelveRia.Classes.Data.School.Religion() = VelveRia.Classes.Data.School.Religion.Search()

        grdReligion.DataSource = ar
        grdReligion.DataBind()
    End Sub

    Protected Sub grdReligion_RowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The row's first data key is the religion ID, which is parsed as an integer for Get.
        Dim relID As String = grdReligion.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim rel As VelveRia.Classes.Data.School.Religion = VelveRia.Classes.Data.School.Religion.Get(Integer.Parse(relID))
            rel.Delete()
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show("The religion could not be deleted.")

        End Try
        ' The grid is rebound whether or not the delete succeeded.
        fillReligion()
    End Sub

    Private Sub clear()
        txtReligion.Text = ""
        txtSIndex.Text = ""
        txtReligion.Focus()
    End Sub
End Class

' Maintains denominations under a chosen religion. The religion list is filled once on first load,
' and choosing a religion lists its denominations in the grid. Saving or deleting a row reloads
' the grid for the same selection. The religion drop-down is the shared state that every handler
' reads, so save and delete both rely on a religion being selected. Failures in sort order
' parsing, insert or delete are reported through an alert instead of being thrown.
Imports System.Data.SqlClient

Public Class myRecords_Setups_Deno
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected dopReligion As System.Web.UI.WebControls.DropDownList
    Protected reqRel As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtDeno As System.Web.UI.WebControls.TextBox
    Protected reqDen As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtSIndex As System.Web.UI.WebControls.TextBox
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grdDenomination As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
        End If

    End Sub

    Private Sub loadCombo()
        ' fill religion combo
        Dim sql As String = "Select ID, Religion from velveria.Religion Order By sortOrder"
        Dim u As New VelveRia.Classes.Utilities.Utils
        u.PopulateCombos(dopReligion, sql)
    End Sub


    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The selected religion value must be numeric, because Integer.Parse runs here before any
        ' Try block.
        Dim de As New VelveRia.Classes.Data.School.Denomination() With {.RelID = Integer.Parse(dopReligion.SelectedValue), _
         .DenominationProperty = txtDeno.Text.Trim()}

        Try
            ' If getIntValue cannot turn the sort order into a whole number, the save stops before
            ' anything is inserted and the typed values stay in the form.
            de.SortOrder = (New VelveRia.Classes.Utilities.Utils).getIntValue(txtSIndex)
        Catch

            VelveRia.Classes.Utilities.Alert.Show("Sort Order must be a whole Number")
            Return

        End Try

        Try
            de.Insert()
        Catch

            VelveRia.Classes.Utilities.Alert.Show("Denomination Not Saved!")

        End Try


        ' Unlike a bad sort order, a failed insert still clears the form and reloads the grid, so
        ' the typed denomination is lost.
        clear()
        ' fill grid
        fillDenomination(dopReligion.SelectedValue)

    End Sub

    Private Sub fillDenomination(ByVal relID As String)
        Dim deno As New VelveRia.Classes.Data.School.Denomination() With {.RelID = Integer.Parse(relID)}
        Dim ar As VelveRia.Classes.Data.School.Denomination() = VelveRia.Classes.Data.School.Denomination.Search(deno)
        grdDenomination.EmptyDataText = "No Record Found"
        grdDenomination.DataSource = ar
        grdDenomination.DataBind()
    End Sub

    Protected Sub grdDenomination_RowDeleting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The clicked row's first data key holds the denomination ID, which is parsed as an
        ' integer for Get.
        Dim deID As String = grdDenomination.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim de As VelveRia.Classes.Data.School.Denomination = VelveRia.Classes.Data.School.Denomination.Get(Integer.Parse(deID))
            de.Delete()
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show("Denomination Not Deleted!")
        End Try
        ' The grid is reloaded whether or not the delete succeeded.
        fillDenomination(dopReligion.SelectedValue)
    End Sub

    Protected Sub dopReligion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rel As String = dopReligion.SelectedValue
        ' An empty selected value skips the reload, so the grid keeps its previous contents.
        If rel.Length > 0 Then
            fillDenomination(rel)
        End If
        txtDeno.Focus()
    End Sub
    Private Sub clear()
        txtDeno.Text = ""
        txtSIndex.Text = ""
        txtDeno.Focus()
    End Sub
End Class

' Code-behind for searching bibliographic records. The button handler passes the search text and
' the dropdown value to searchBib and binds the returned Biblio array to the grid.
Imports VelveRia.Classes

Public Class myLibrary_Cataloging_SearchBib
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected dopSearchBy As System.Web.UI.WebControls.DropDownList
    Protected txtSearchText As System.Web.UI.WebControls.TextBox
    Protected btnSearchPh As System.Web.UI.WebControls.Button
    Protected grdBibs As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnSearchPh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        grdBibs.DataSource = searchBib(txtSearchText.Text, dopSearchBy.SelectedValue)
        grdBibs.DataBind()
    End Sub

    Private Function isValidSearch() As Boolean
        If txtSearchText.Text = "" Then
            Return False
        End If
        Return True
    End Function

    Private Function searchBib(ByVal searchPh As String, ByVal by As String) As Data.Library.Biblio()
        Dim biblio As New Data.Library.Biblio
        ' The dropdown value picks the field: "0" sets Title, "1" sets Author, and any other value
        ' sets Topic. Only one criterion is filled in the Biblio passed to Search.
        If by = "0" Then
            biblio.Title = searchPh
        ElseIf by = "1" Then
            biblio.Author = searchPh
        Else
            biblio.Topic = searchPh
        End If
        Return Data.Library.Biblio.Search(biblio)
    End Function
End Class

' Runs catalogue searches. The search button checks the text, searches titles by the chosen field
' and binds the results to dlBibs. As each result item is created, its BibID fetches the copies
' that are bound to its nested repeater. Public lookup functions turn media, collection and status
' codes into descriptions for the binding handlers.
Partial Class myLibrary_Opac_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Protected Sub btnSearchPh_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim result() As VelveRia.Classes.Data.Library.Biblio

        ' Empty text skips the search entirely, leaving dlBibs showing whatever it held before.
        If isValidSearch() Then
            result = searchBib(txtSearchText.Text, dopSearchBy.SelectedValue)
            dlBibs.DataSource = result
            dlBibs.DataBind()
        End If
    End Sub

    Protected Sub dlBibs_CreateItem(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.DataListItemEventArgs)
        Dim rp As System.Web.UI.WebControls.Repeater
        Dim r() As VelveRia.Classes.Data.Library.BiblioCopy
        ' The item index is used as the DataKeys position, and e.Item is expected to contain a
        ' repCopyDetail repeater.
        Dim bibID As String = dlBibs.DataKeys(e.Item.ItemIndex).ToString
        rp = CType(e.Item.FindControl("repCopyDetail"), System.Web.UI.WebControls.Repeater)
        'Assign the data to the list and bind
        r = getCopies(bibID)
        rp.DataSource = r
        ' Only binding errors are caught and shown as an alert; exceptions from getCopies
        ' propagate.
        Try
            rp.DataBind()
        Catch ex As Exception
            VelveRia.Classes.Utilities.Alert.Show("The copies of a title could not be listed.")
        End Try
    End Sub

#Region "Functions"
    Private Function isValidSearch() As Boolean
        If txtSearchText.Text = "" Then
            Return False
        End If
        Return True
    End Function

    Private Function searchBib(ByVal searchPh As String, ByVal by As String) As VelveRia.Classes.Data.Library.Biblio()
        Dim b As New VelveRia.Classes.Data.Library.Biblio()
        ' Matches the drop-down values. "0" searches by title and "1" by author; any other value,
        ' including "2", searches by topic. For example, "Smith" with "1" sets only Author on the
        ' search template.
        If by = "0" Then
            b.Title = searchPh
        ElseIf by = "1" Then
            b.Author = searchPh
        Else
            b.Topic = searchPh
        End If
        Return VelveRia.Classes.Data.Library.Biblio.Search(b)
    End Function

    Private Function getCopies(ByVal bibID As String) As VelveRia.Classes.Data.Library.BiblioCopy()
        Dim bc As New VelveRia.Classes.Data.Library.BiblioCopy
        bc.BibID = bibID
        Return VelveRia.Classes.Data.Library.BiblioCopy.Search(bc)
    End Function

    Public Function materialType(ByVal mediaID As String) As String
        Try
            Dim m As VelveRia.Classes.Data.Library.MediaTypes = VelveRia.Classes.Data.Library.MediaTypes.Get(mediaID)
            Return m.Description
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function collectionType(ByVal collectID As String) As String
        Try
            Dim m As VelveRia.Classes.Data.Library.Collections = VelveRia.Classes.Data.Library.Collections.Get(collectID)
            Return m.Description
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function statusType(ByVal statCode As String) As String
        Dim sh As New VelveRia.Classes.Data.Logic.iLibrary.Shelving()
        Return sh.statusDesc(statCode)
    End Function

#End Region

End Class

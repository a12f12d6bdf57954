Partial Public Class myLibrary_Setups_MediaType
    Inherits VelveRia.Classes.Utilities.BasePage

    ''' <summary>
    ''' The Page_Load server event handler on this Page
    ''' is used to load the list of media types
    ''' on the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, _
                ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then

            loadTypes()

            txtDesc.Focus()

        End If
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim data As New VelveRia.Classes.Data.Library.MediaTypes
        If hdnMedia.Value = "" Then
            'create
            FetchData(data, False)
        Else
            'update
            FetchData(data, True)
        End If
        'Save the data
        Try
            ' Insert is always tried first. An exception from it falls through to Update with the
            ' same values, unless the ID was freshly generated, so hdnMedia only decides which ID
            ' FetchData uses.
            data.Insert()
            'clear the fields
            ClearFields()
        Catch
            If hdnMedia.Value = "" AndAlso txtMediaID.Text = "" Then Throw
            data.Update()
            ClearFields()
        End Try
        'reload the data list
        loadTypes()
    End Sub


    Private Sub ClearFields()
        ' An empty hidden ID makes the next save take the create path.
        hdnMedia.Value = ""
        txtMediaID.Text = ""
        txtDesc.Text = ""
        chkDefault.Checked = False
        txtDesc.Focus()
    End Sub

    Protected Sub DeleteType(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim id As String = MediaList.DataKeys(e.RowIndex).Values(0).ToString()
        Dim data As New VelveRia.Classes.Data.Library.MediaTypes
        data.MediaID = id
        data.Delete()
        loadTypes()
    End Sub


    Protected Sub EditType(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        Dim id As String = MediaList.DataKeys(e.NewEditIndex).Values(0).ToString()
        hdnMedia.Value = id
        [getType](id)
    End Sub

#Region "Private Functions"

    Private Function FetchData(ByRef Obj As VelveRia.Classes.Data.Library.MediaTypes, ByVal update As Boolean) As Boolean
        Dim str As New VelveRia.Classes.Utilities.StringFunctions
        Try
            If Not update Then
                ' A new ID with the "M/" prefix is generated only when both the object and the
                ' Media ID box are empty. Otherwise the typed ID is used.
                If (Obj.MediaID Is Nothing OrElse Obj.MediaID = "") AndAlso txtMediaID.Text = "" Then
                    Obj.MediaID = New VelveRia.Classes.Utilities.GenerateID().GenID("M/", "MediaTypes", "MediaID")
                Else
                    Obj.MediaID = txtMediaID.Text
                End If

            Else
                ' On update the key comes from the hidden field, so editing the Media ID box does
                ' not change which row is saved.
                Obj.MediaID = hdnMedia.Value
            End If
            Obj.Description = str.Title(txtDesc.Text)
            Obj.DefaultFlg = chkDefault.Checked
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Gets a specific media type. Called in the Edit event
    ''' of the grid.
    ''' </summary>
    ''' <param name="mediaID">The media type to load.</param>
    Private Sub [getType](ByVal mediaID As String)
        Try
            ' If loading fails, the boxes and hdnMedia (already set by EditType) are cleared.
            Dim data As VelveRia.Classes.Data.Library.MediaTypes = VelveRia.Classes.Data.Library.MediaTypes.Get(mediaID)
            txtMediaID.Text = data.MediaID
            txtDesc.Text = data.Description
            chkDefault.Checked = Convert.ToBoolean(data.DefaultFlg)
        Catch
            ClearFields()
        End Try
    End Sub

    Private Sub loadTypes()
        Dim arr As VelveRia.Classes.Data.Library.MediaTypes() = VelveRia.Classes.Data.Library.MediaTypes.Search()
        Me.MediaList.DataSource = arr
        Me.MediaList.DataBind()
    End Sub

#End Region

End Class

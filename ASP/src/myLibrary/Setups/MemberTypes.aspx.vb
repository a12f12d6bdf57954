Partial Public Class myLibrary_Setups_MemberTypes
    Inherits VelveRia.Classes.Utilities.BasePage

#Region "Page Events"

    ''' <summary>
    ''' The Page_Load server event handler on this Page
    ''' is used to load the list of member types
    ''' on the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, _
                ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then

            loadMemberTypes()

            txtDesc.Focus()

        End If
    End Sub


    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim data As New VelveRia.Classes.Data.Library.MemberTypes
        If hdnTypeID.Value = "" Then
            'create
            If Not FetchData(data, False) Then Return
        Else
            'update
            If Not FetchData(data, True) Then Return
        End If
        'Save the data
        Try
            ' Insert is always tried first. An exception from it falls through to Update with the
            ' same values, unless the ID was freshly generated, so hdnTypeID only decides which ID
            ' FetchData uses.
            data.Insert()
            'clear the fields
            ClearFields()
        Catch
            If hdnTypeID.Value = "" AndAlso txtTypeID.Text = "" Then Throw
            data.Update()
            ClearFields()
        End Try
        'reload the data list
        loadMemberTypes()
    End Sub


    Private Sub ClearFields()
        ' An empty hidden ID makes the next save take the create path.
        hdnTypeID.Value = ""
        txtTypeID.Text = ""
        txtDesc.Text = ""
        chkDefault.Checked = False
        txtMaxFines.Text = ""
        txtDesc.Focus()
    End Sub

    Protected Sub DeleteType(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim id As String = MemberTypeList.DataKeys(e.RowIndex).Values(0).ToString()
        Dim data As New VelveRia.Classes.Data.Library.MemberTypes
        data.TypeID = id
        data.Delete()
        Me.loadMemberTypes()
    End Sub


    Protected Sub EditType(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        Dim id As String = MemberTypeList.DataKeys(e.NewEditIndex).Values(0).ToString()
        ' This stays set until ClearFields runs, so the next save uses this ID as the key.
        hdnTypeID.Value = id
        [getType](id)
    End Sub

#End Region

#Region "Data Functions"

    Private Function FetchData(ByRef Obj As VelveRia.Classes.Data.Library.MemberTypes, ByVal update As Boolean) As Boolean
        Dim str As New VelveRia.Classes.Utilities.StringFunctions
        Try
            If Not update Then
                ' A new ID is generated only when both the object and the Type ID box are empty. A
                ' typed ID is used exactly as entered.
                If (Obj.TypeID Is Nothing OrElse Obj.TypeID = "") AndAlso txtTypeID.Text = "" Then
                    Obj.TypeID = New VelveRia.Classes.Utilities.GenerateID().GenID("M", "MemberTypes", "TypeID")
                Else
                    Obj.TypeID = txtTypeID.Text
                End If

            Else
                ' On update the key comes from the hidden field, so editing the Type ID box does
                ' not change which row is saved.
                Obj.TypeID = hdnTypeID.Value
            End If
            Obj.Description = str.Title(txtDesc.Text)
            ' Text that is not a whole number, such as "2.5", throws here. The Catch then returns
            ' False with TypeID and Description already set.
            Obj.MaxFines = Convert.ToInt32(txtMaxFines.Text)
            Obj.DefaultFlg = chkDefault.Checked
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Gets a specific member type. Called in the Edit event
    ''' of the grid.
    ''' </summary>
    ''' <param name="typeid">The member type to load.</param>
    Private Sub [getType](ByVal typeid As String)
        Try
            Dim data As VelveRia.Classes.Data.Library.MemberTypes = VelveRia.Classes.Data.Library.MemberTypes.Get(typeid)
            txtTypeID.Text = data.TypeID
            txtDesc.Text = data.Description
            chkDefault.Checked = Convert.ToBoolean(data.DefaultFlg)
            txtMaxFines.Text = data.MaxFines.ToString
        Catch
            ClearFields()
        End Try
    End Sub

#End Region

#Region "Private Functions"
    Private Sub loadMemberTypes()
        Dim arr As VelveRia.Classes.Data.Library.MemberTypes() = VelveRia.Classes.Data.Library.MemberTypes.Search()
        Me.MemberTypeList.DataSource = arr
        Me.MemberTypeList.DataBind()
    End Sub
#End Region

End Class

' Maintains a list of collection types, each with an ID, description, days due, daily fee and a
' default flag, through one form and a grid. The first request binds the grid from
' Collections.Search; each later save or delete rebinds it through loadCollections. The hidden ID
' field decides the mode: empty means a new record, and a value set by EditType makes FetchData
' take the ID from it. FetchData fills a Collections object from the form, btnSave_Click stores
' it, and ClearFields resets the form to new-record mode.
Imports System.Web.UI.WebControls

''' <summary>
''' Summary description for Collections
''' </summary>
Public Class myLibrary_Setups_Collections
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected tMessage As System.Web.UI.WebControls.Label
    ''' <summary>
    ''' Holds the ID of the row picked for editing; it is empty while a new record is being entered.
    ''' </summary>
    Protected hdnCollectID As System.Web.UI.WebControls.HiddenField
    Protected txtCollectID As System.Web.UI.WebControls.TextBox
    Protected txtDesc As System.Web.UI.WebControls.TextBox
    Protected reqDesc As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtDaysDue As System.Web.UI.WebControls.TextBox
    Protected reqDays As System.Web.UI.WebControls.RequiredFieldValidator
    Protected txtDailyFee As System.Web.UI.WebControls.TextBox
    Protected reqFee As System.Web.UI.WebControls.RequiredFieldValidator
    Protected chkDefault As System.Web.UI.WebControls.CheckBox
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected CollectionList As System.Web.UI.WebControls.GridView

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the first request loads data; on postbacks the grid is rebound by the save and
        ' delete handlers.
        If Not IsPostBack Then
            loadCollections()
            txtDesc.Focus()
        End If
    End Sub


    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim obj As VelveRia.Classes.Data.Library.Collections = New  _
            VelveRia.Classes.Data.Library.Collections()
        Dim fetched As Boolean
        ' An empty hidden ID means the form is not editing an existing row, so FetchData may
        ' generate or take an ID.
        If hdnCollectID.Value = "" Then
            fetched = FetchData(obj, False)
        Else
            fetched = FetchData(obj, True)
        End If
        ' FetchData returns False on any conversion error; for example, a Days Due of "abc" or an
        ' empty fee stops the save here.
        If Not fetched Then
            VelveRia.Classes.Utilities.Alert.Show("Days Due and Daily Fee must be numeric.")
            Exit Sub
        End If
        ' Insert is tried first. Any exception from it, unless the ID was freshly generated, runs
        ' Update with the same fields, so an existing CollectID is overwritten instead of added.
        Try
            obj.Insert()
            ClearFields()
        Catch ex As Exception
            If hdnCollectID.Value = "" AndAlso txtCollectID.Text = "" Then Throw
            obj.Update()
            ClearFields()
        End Try
        loadCollections()
    End Sub

    Private Sub ClearFields()
        ' Clearing the hidden ID puts the next save back into new-record mode.
        hdnCollectID.Value = ""
        txtCollectID.Text = ""
        txtDesc.Text = ""
        chkDefault.Checked = False
        txtDailyFee.Text = ""
        txtDaysDue.Text = ""
        txtDesc.Focus()
    End Sub

    Protected Sub DeleteType(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        ' The row's first data key is its CollectID.
        Dim collectid As String = CollectionList.DataKeys(e.RowIndex).Values(0).ToString()
        Dim obj As VelveRia.Classes.Data.Library.Collections = New  _
            VelveRia.Classes.Data.Library.Collections()
        obj.CollectID = collectid
        Try
            obj.Delete()
            loadCollections()
        Catch
            VelveRia.Classes.Utilities.Alert.Show("Some Bibliographies have this Collection Type!" & _
                System.Environment.NewLine & "It cannot be deleted")
        End Try
    End Sub

    Protected Sub EditType(ByVal sender As Object, ByVal e As GridViewEditEventArgs)
        Dim funit As String = CollectionList.DataKeys(e.NewEditIndex).Values(0).ToString()
        ' Storing the key here makes the next save take FetchData's update path with this ID.
        hdnCollectID.Value = funit
        [getType](funit)
    End Sub

    Private Function FetchData(ByRef Obj As VelveRia.Classes.Data.Library.Collections, ByVal update As Boolean) As Boolean
        Dim str As VelveRia.Classes.Utilities.StringFunctions = _
            New VelveRia.Classes.Utilities.StringFunctions()

        Try
            If Not update Then
                ' A new ID is generated only when neither the object nor the ID box has one;
                ' otherwise the typed ID is used.
                If (Obj.CollectID Is Nothing OrElse Obj.CollectID = "") AndAlso txtCollectID.Text = "" Then
                    Obj.CollectID = _
                       New VelveRia.Classes.Utilities. _
                           GenerateID().GenID("C", "Collections", "CollectID")
                Else
                    Obj.CollectID = txtCollectID.Text
                End If
            Else
                Obj.CollectID = hdnCollectID.Value
            End If

            Obj.Description = str.Title(txtDesc.Text)
            ' For example, "5" and "2.5" give DaysDue 5 and DayFine 2.5; text that cannot be
            ' parsed throws into the Catch below.
            Obj.DaysDue = Convert.ToInt32(txtDaysDue.Text)
            Obj.DayFine = Convert.ToDouble(txtDailyFee.Text)
            Obj.DefaultFlg = chkDefault.Checked

            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A load error clears the form, so no earlier values stay under this ID.
    ''' </summary>
    Private Overloads Sub [getType](ByVal collectid As String)
        Try
            Dim obj As VelveRia.Classes.Data.Library.Collections = VelveRia.Classes.Data.Library.Collections.Get(collectid)
            txtCollectID.Text = obj.CollectID
            txtDesc.Text = obj.Description
            ' DefaultFlg is passed through Convert.ToBoolean before it sets the checkbox.
            chkDefault.Checked = Convert.ToBoolean(obj.DefaultFlg)
            txtDailyFee.Text = obj.DayFine.ToString()
            txtDaysDue.Text = obj.DaysDue.ToString()
        Catch
            ClearFields()
        End Try

    End Sub

    Private Sub loadCollections()
        Dim arr As VelveRia.Classes.Data.Library.Collections() = _
            VelveRia.Classes.Data.Library.Collections.Search()
        ' The array from Search becomes the grid's data source, and DataBind renders it.
        CollectionList.DataSource = arr
        CollectionList.DataBind()
    End Sub
End Class

' Maintains the remark details that belong to one remark type, where the types offered are limited
' to the current user's school. On first load the type list is filled, and if the query string
' carries both ID and RemarkID, that detail is loaded into the form for editing. The hidden field
' hdnID and the view-state entry DetailID both hold the detail being edited, and btnSave_Click
' checks that they agree before saving. Saving, deleting and changing the type all rebind the grid
' for the selected type.
Imports VelveRia.Classes
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic.FileIO

Partial Class myAdministrator_School_Behavioral_rmks
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            Try
                Dim ID As String = Request.QueryString("ID")
                Dim RemarkID As String = Request.QueryString("RemarkID")
                ' Because this uses And instead of AndAlso, both checks always run; the detail
                ' loads only when both values are present. Any exception while loading is
                ' swallowed, so the page still opens with an empty form.
                If Not String.IsNullOrEmpty(ID) And Not String.IsNullOrEmpty(RemarkID) Then getDetail(ID, RemarkID)
            Catch ex As Exception
            End Try
            txtRemark.Focus()
        End If
    End Sub

    Private Sub loadCombo()
        Dim sql As String = "Select RemarkID, RemarkName from velveRia.Remarks where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopRemarkType, sql)
    End Sub

    Private Sub getDetail(ByVal ID As String, ByVal RemarkID As String)
        ' The requested type must be one that loadCombo put in the list for this school; if it is
        ' not, the form stays empty.
        If dopRemarkType.Items.FindByValue(RemarkID) Is Nothing Then Return
        Dim sr As Data.School.RemarksDetails = Data.School.RemarksDetails.Get(ID, RemarkID)
        If sr Is Nothing OrElse dopRemarkType.Items.FindByValue(sr.RemarkID) Is Nothing Then Return
        txtRemark.Text = sr.Remark
        radDefault.SelectedValue = sr.DefaultFlg.ToString().ToLower
        dopRemarkType.SelectedValue = sr.RemarkID
        hdnID.Value = sr.DetailID
        ' The view-state copy is kept on the server side of the round trip. btnSave_Click compares
        ' the posted hidden field against it.
        ViewState("DetailID") = sr.DetailID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sub1 As New Data.School.RemarksDetails
        Dim sf As New Utilities.StringFunctions
        ' An empty hidden field means a new record. A non-empty value that differs from the
        ' view-state copy makes the save return silently, with no alert and no write.
        If hdnID.Value.Length > 0 AndAlso hdnID.Value <> Convert.ToString(ViewState("DetailID")) Then Return
        If hdnID.Value.Length > 0 Then
            sub1.DetailID = hdnID.Value
        Else
            Dim genID As New Utilities.GenerateID("RB", "", "RemarksDetails", "DetailID", 3, 4)
            sub1.DetailID = genID.getID(2, "velveria")
        End If

        ' This reset runs before the insert or update. Every detail of the selected type is
        ' cleared to non-default, so the row saved next is the only default. This holds because
        ' sub1.RemarkID is taken from the same drop-down.
        If Convert.ToBoolean(radDefault.SelectedValue) Then
            resetRemarks()
        End If

        sub1.DefaultFlg = Convert.ToBoolean(radDefault.SelectedValue)
        sub1.Remark = txtRemark.Text
        sub1.RemarkID = dopRemarkType.SelectedValue

        If hdnID.Value.Length <= 0 Then
            sub1.Insert()
        Else
            sub1.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()
    End Sub

    Private Sub resetRemarks()
        Dim ds As New Utilities.Services.DataUtil
        Dim sql As String = "UPDATE velveria.RemarksDetails set Default_flg='false' where RemarkID='" & dopRemarkType.SelectedValue.Replace("'", "''") & "'"
        ds.CustomUpdate(sql)
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        ' The lookup uses the currently selected type rather than a value from the row. This works
        ' because fillData binds only rows of that type.
        Dim RemarkID As String = dopRemarkType.SelectedValue
        Dim ID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim sr As Data.School.RemarksDetails = Data.School.RemarksDetails.Get(ID, RemarkID)
        sr.Delete()
        ' If the deleted row was the one being edited, the form is cleared so that a later save
        ' inserts instead of updating the deleted row.
        If hdnID.Value = ID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim criteria As New Data.School.RemarksDetails
        criteria.RemarkID = dopRemarkType.SelectedValue
        Dim srs() As Data.School.RemarksDetails = Data.School.RemarksDetails.Search(criteria)
        grd.DataSource = srs
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtRemark.Text = ""
        ' ViewState("DetailID") is left unchanged. The check in btnSave_Click only applies once
        ' the hidden field is set again.
        radDefault.SelectedValue = "false"
        txtRemark.Focus()
    End Sub

    Protected Sub dopRemarkType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillData()
    End Sub

End Class

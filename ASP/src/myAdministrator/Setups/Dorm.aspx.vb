' Manages the current user's school's dormitories through a grid and an edit form. Every lookup,
' search and delete is scoped by the SchoolID of the logged-in user. The hidden field hdnID holds
' the ID of the dormitory being edited: a non-empty value makes btnSave_Click update, and an empty
' one makes it insert with a generated ID. clear() empties hdnID and the form after each save, and
' after deleting the dormitory that is loaded in the form.
Imports VelveRia.Classes
Imports System.Web.SessionState

Partial Class myAdministrator_Setups_Dorm
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fillData()
            Try
                Dim dormID As String = Request.QueryString("DormID")
                ' A bad or unknown DormID is swallowed, which leaves an empty form beside the
                ' filled grid.
                If dormID IsNot Nothing AndAlso dormID.Length > 0 Then
                    getDorm(dormID)
                End If
            Catch ex As Exception
            End Try
            txtDorm.Focus()
        End If
    End Sub

    Private Sub getDorm(ByVal dormID As String)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim dorm As Data.School.Dormitory = Data.School.Dormitory.Get(dormID, schoolID)
        txtDorm.Text = dorm.DormitoryProperty
        ' Storing the ID here is what makes the next save an Update rather than an Insert.
        hdnID.Value = dorm.DormID
        txtHouseMaster.Text = dorm.HouseMaster
        txtIDForm.Text = dorm.IDFormat
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dorm As New Data.School.Dormitory
        Dim sf As New Utilities.StringFunctions
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        dorm.SchoolID = schoolID
        If hdnID.Value.Length > 0 Then
            dorm.DormID = hdnID.Value
        Else
            ' Only new dormitories get a generated ID; edits keep the ID from hdnID.
            Dim genID As New Utilities.GenerateID("D", "", "Dormitory", "DormID", 2, 4)
            dorm.DormID = genID.getID(3, "velveria")
        End If
        dorm.DormitoryProperty = sf.Title(txtDorm.Text)
        dorm.HouseMaster = sf.Title(txtHouseMaster.Text)
        ' An empty ID format box leaves IDFormat at whatever the new object starts with rather
        ' than writing an empty string.
        If txtIDForm.Text.Length > 0 Then
            dorm.IDFormat = txtIDForm.Text
        End If
        If hdnID.Value.Length <= 0 Then
            dorm.Insert()
        Else
            dorm.Update()
        End If
        ' The grid is refilled before clear(), so it shows the saved row while the form returns to
        ' empty for a new entry.
        fillData()
        clear()
    End Sub

    Private Sub fillData()
        ' Only SchoolID is set on this template, so the search returns all dormitories of the
        ' user's school.
        Dim regSearch As New Data.School.Dormitory
        regSearch.SchoolID = (New Utilities.GetUser).SchoolID
        Dim results() As Data.School.Dormitory = Data.School.Dormitory.Search(regSearch)
        grd.DataSource = results
        grd.DataBind()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim dormID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim dorm As Data.School.Dormitory = Data.School.Dormitory.Get(dormID, schoolID)
        dorm.Delete()
        ' If the deleted dormitory is the one loaded in the form, the form is cleared so that a
        ' later save does not target its ID.
        If hdnID.Value = dormID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtDorm.Text = ""
        txtHouseMaster.Text = ""
        txtIDForm.Text = ""
        txtDorm.Focus()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class

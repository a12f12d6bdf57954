' Maintains the current user's school's class categories within a chosen class group. The page
' fills the group dropdown, can load one category named in the query string for editing, and
' saves, lists and deletes categories. The hidden field hdnID carries the category being edited
' across postbacks. When it is empty, save inserts a new record with a generated ID instead of
' updating. After each save or delete, fillData rebinds the grid to the selected group's
' categories.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities
Imports System.Web.UI.WebControls.GridView

Partial Public Class myAdministrator_Setups_ClassCats
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' loadCombo runs first so the dropdown already holds the groups when getDetail selects
            ' gID.
            loadCombo()
            ' Any error while loading the requested category is swallowed, which leaves the form
            ' blank, but focus is still set.
            Try
                Dim ID As String = Request.QueryString("cID")
                Dim gID As String = Request.QueryString("gID")
                ' Only a non-empty cID switches to edit mode, and gID is read only in that case.
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID, gID)
                End If

            Catch
            End Try
            txtDescription.Focus()
        End If

    End Sub

    Private Sub getDetail(ByVal cID As String, ByVal gID As String)
        Dim sc As New GetUser
        Dim sch As String = sc.SchoolID

        Dim cls As VelveRia.Classes.Data.School.ClassCategory = VelveRia.Classes.Data.School.ClassCategory.Get(cID, sch)
        txtDescription.Text = cls.Description
        ' Storing the loaded key in hdnID makes the next save an update rather than an insert.
        hdnID.Value = cls.CategoryID
        dopGroupID.SelectedValue = gID
    End Sub

    Private Sub loadCombo()
        Dim sc As New GetUser
        Dim schoolId As String = sc.SchoolID
        Dim sql As String
        ' Single quotes in the school ID are doubled so the value stays inside the SQL string
        ' literal, for example O'x becomes O''x.
        sql = "Select GroupID, Description from velveRia.ClassGroups Where SchoolID = '" & Replace(schoolId, "'", "''") & "'"
        Dim utl As New Utils
        utl.PopulateCombos(dopGroupID, sql)
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cls As New VelveRia.Classes.Data.School.ClassCategory
        cls.Description = txtDescription.Text
        cls.SchoolID = New GetUser().SchoolID
        cls.GroupID = dopGroupID.SelectedValue
        ' An empty hidden field means the form holds a new category.
        If hdnID.Value.Length > 0 Then
            cls.CategoryID = hdnID.Value
            cls.Update()
        Else
            ' ** Generate ID
            Dim gid As New GenerateID("CT", "", "ClassCategory", "CategoryID", 3, 5)
            cls.CategoryID = gid.getID(3, "velveria")
            cls.Insert()
        End If
        ' The grid is reloaded for the saved group, and then clear resets the form while keeping
        ' that group selected.
        fillData(cls.GroupID)
        clear()
    End Sub
    Private Sub clear()
        hdnID.Value = ""
        txtDescription.Text = ""
        txtDescription.Focus()
    End Sub

    Protected Sub dopGroupID_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillData(dopGroupID.SelectedValue)
    End Sub

    Private Sub fillData(ByVal groupID As String)
        Dim cls As New VelveRia.Classes.Data.School.ClassCategory

        ' ** Group ID
        cls.GroupID = groupID
        dopGroupID.SelectedValue = groupID

        ' ** Populate the grid
        Dim out() As VelveRia.Classes.Data.School.ClassCategory = VelveRia.Classes.Data.School.ClassCategory.Search(cls)
        grd.DataSource = out
        grd.DataBind()
    End Sub


    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim sc As New GetUser
        Dim sch As String = sc.SchoolID
        ' The grid's first data key is taken as the category ID for the clicked row.
        Dim id As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim cls As VelveRia.Classes.Data.School.ClassCategory = VelveRia.Classes.Data.School.ClassCategory.Get(id, sch)
            cls.Delete()
            ' If the deleted category is the one loaded in the form, clearing it stops a later
            ' save from updating a deleted record.
            If hdnID.Value = id Then
                clear()
            End If
            ' Failures in Get or Delete show a message. The grid is refreshed only when the delete
            ' succeeds.
            fillData(dopGroupID.SelectedValue)

        Catch
            Alert.Show("The category could not be deleted.")
        End Try
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's current background is kept in a custom property so onmouseout can restore
            ' it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")

        End If
    End Sub
End Class

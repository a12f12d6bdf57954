' Maintains academic remarks, each tying an aggregate range and a remark text to a class group for
' the user's school. On first load the class-group list is filled, and then a remark named by the
' ID query value is loaded into the form. The hidden field hdnID holds the ID of the remark being
' edited: if it is empty, saving inserts a new remark; if not, saving updates that remark. After a
' save or delete the form is cleared and the grid is rebound to the remarks of the selected class
' group, so the grid stays empty until one of those events or a class-group change.
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Partial Class myAdministrator_Setups_Academic_Remarks
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' loadCombo runs before getDetail so the list already holds the groups when getDetail
            ' selects one.
            loadCombo()
            Try
                Dim ID As String = Request.QueryString("ID")

                ' When ID is absent or empty, loading is skipped, so the
                ' form opens empty.
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch
                ' Any exception from getDetail lands here, including one from selecting a group
                ' that the list does not hold.
                Utilities.Alert.Show("The remark could not be loaded. Please try again")
            End Try
            Me.txtAggFrom.Focus()
        End If

    End Sub

    Private Sub loadCombo()
        Dim u As New Utilities.GetUser
        ' A Nothing SchoolID becomes empty, and single quotes are doubled so the value stays
        ' inside the SQL string literal.
        Dim schoolID As String = If(u.SchoolID, "").Replace("'", "''")

        Dim SQL As String = "Select GroupID, Description from velveRia.ClassGroups where SchoolID = '" & schoolID & "'"

        Dim uty As New Utilities.Utils
        uty.PopulateCombos(Me.dopClassGroup, SQL)
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim u As New Utilities.GetUser
        Dim schoolID As String = u.SchoolID

        Dim r As School.AcademicRemarks = School.AcademicRemarks.Get(ID, schoolID)
        Me.txtAggFrom.Text = r.AggregateFrom.ToString()
        Me.txtAggTo.Text = r.AggregateTo.ToString()
        Me.txtRemark.Text = r.Remark
        Me.dopClassGroup.SelectedValue = r.ClassGroupID
        ' Setting hdnID makes the next save update this remark instead of inserting a new one.
        Me.hdnID.Value = r.RemarkID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim u As New Utilities.GetUser
        Dim s As String = u.SchoolID
        Dim r As New School.AcademicRemarks
        Dim sf As New Utilities.StringFunctions

        r.SchoolID = s
        If Me.hdnID.Value.Length > 0 Then
            r.RemarkID = Me.hdnID.Value
        Else
            Dim autoID As New Utilities.GenerateID("RA", "", "Academic_Remarks", "RemarkID", 3, 4)
            r.RemarkID = autoID.getID(2, "velveria")
        End If

        ' Decimal.Parse throws on empty or non-numeric text; that happens before Insert or Update,
        ' so nothing is written.
        r.AggregateFrom = Decimal.Parse(Me.txtAggFrom.Text)
        r.AggregateTo = Decimal.Parse(Me.txtAggTo.Text)
        r.Remark = Me.txtRemark.Text
        r.ClassGroupID = Me.dopClassGroup.SelectedValue

        ' This is the same test as the ID branch above, so a freshly generated ID is always paired
        ' with Insert.
        If hdnID.Value.Length <= 0 Then
            r.Insert()
        Else
            r.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        ' clear empties hdnID so the next save inserts, but it keeps the class group, so fillData
        ' lists the group just saved.
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim u As New Utilities.GetUser
        Dim schoolID As String = u.SchoolID
        ' The first data key of the clicked row is the RemarkID; the record is fetched again so
        ' Delete acts on the stored object.
        Dim id As String = Me.grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim r As School.AcademicRemarks = School.AcademicRemarks.Get(id, schoolID)

        r.Delete()
        ' If the deleted remark is open in the form, the form is cleared so a later save cannot
        ' update the removed record.
        If Me.hdnID.Value = id Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim s As New School.AcademicRemarks
        Dim u As New Utilities.GetUser

        s.SchoolID = u.SchoolID

        s.ClassGroupID = Me.dopClassGroup.SelectedValue
        ' The search filters on both school and the currently selected class group.
        Dim ss() As School.AcademicRemarks = School.AcademicRemarks.Search(s)

        Me.grd.DataSource = ss
        Me.grd.DataBind()

    End Sub

    Private Sub clear()
        Me.hdnID.Value = ""
        Me.txtAggFrom.Text = ""
        Me.txtAggTo.Text = ""
        Me.txtRemark.Text = ""
        Me.txtAggFrom.Focus()
    End Sub

    Protected Sub dopClassGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's colour is kept in an expando property so that onmouseout can restore it;
            ' header and footer rows get no hover.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

' Maintains a school's grading bands, each mapping a marks range to a grade, points and remark for
' one class group. The school always comes from the signed-in user through GetUser. On first load
' the class-group list is filled, and an ID in the query string loads that band into the form. The
' hidden ID field is the state shared between methods: while it holds a value, save updates that
' record, and while it is empty, save generates an ID and inserts. After a save, delete or
' class-group change, fillData rebinds the grid for the selected class group.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia


Partial Class myAdministrator_Setups_GradingSys
    Inherits Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            ' loadCombo runs before getDetail so the list already holds its items when getDetail
            ' selects the band's class group.
            loadCombo()
            ' With no ID, or an empty one, in the query string getDetail is skipped, so the form
            ' opens blank. A failing lookup is skipped by the empty Catch.
            Try
                Dim ID As String = Request.QueryString("ID")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch
            End Try
            txtMarksFrom.Focus()
        End If
    End Sub

    Private Sub loadCombo()
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID
        ' Single quotes in the school ID are doubled so the value stays inside the SQL string
        ' literal.
        Dim SQL As String = "Select GroupID, Description from velveRia.ClassGroups where SchoolID = '" & Replace(SchoolID, "'", "''") & "'"
        Dim utils As New Classes.Utilities.Utils()
        utils.PopulateCombos(dopClassGroup, SQL)
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID
        Dim gradeInfo As Classes.Data.School.GradingSystem = Classes.Data.School.GradingSystem.Get(ID, SchoolID)
        ' Putting the record's ID in the hidden field is what makes a later save update this band
        ' instead of inserting a new one.
        hdnID.Value = gradeInfo.GradeID
        txtMarksFrom.Text = gradeInfo.MarksFrom.ToString
        txtMarksTo.Text = gradeInfo.MarksTo.ToString
        txtGrade.Text = gradeInfo.Grade
        txtPoints.Text = gradeInfo.Points.ToString
        txtRemark.Text = gradeInfo.Remark
        dopClassGroup.SelectedValue = gradeInfo.ClassGroupID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Nothing is built or saved while any validator on the page fails.
        If Not Page.IsValid Then Exit Sub
        Dim sch As New Classes.Data.School.GradingSystem
        sch.SchoolID = (New Classes.Utilities.GetUser()).SchoolID
        Dim str As New Classes.Utilities.StringFunctions
        If hdnID.Value.Length > 0 Then
            sch.GradeID = hdnID.Value
        Else
            ' A new ID is generated only when no record is loaded in the form.
            Dim genID As New Classes.Utilities.GenerateID("GD", "", "GradingSystem", "GradeID", 3, 4)
            sch.GradeID = genID.getID(2, "velveria")
        End If

        ' Decimal.Parse and Short.Parse throw on text that isn't a number, such as "7a", and
        ' nothing in this method catches that.
        sch.MarksFrom = Decimal.Parse(txtMarksFrom.Text)
        sch.MarksTo = Decimal.Parse(txtMarksTo.Text)
        sch.Grade = txtGrade.Text
        sch.Points = Short.Parse(txtPoints.Text)
        sch.Remark = txtRemark.Text
        sch.ClassGroupID = dopClassGroup.SelectedValue
        ' Uses the same hidden-field test as above, so a generated ID always leads to Insert and a
        ' loaded ID to Update.
        If hdnID.Value.Length <= 0 Then
            sch.Insert()
        Else
            sch.Update()
        End If
        Classes.Utilities.Alert.Show("Saved Successfully")
        ' clear leaves the class-group selection as it is, so fillData then lists the bands of the
        ' group just saved to.
        clear()
        fillData()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID

        ' The row's first data key is taken as the record ID, which is looked up again within this
        ' school before deleting.
        Dim sID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim entry As Classes.Data.School.GradingSystem = Classes.Data.School.GradingSystem.Get(sID, SchoolID)
        entry.Delete()
        ' If the deleted band is the one in the form, the form is cleared so a later save can't
        ' update a record that is gone.
        If hdnID.Value = sID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        'First read the info from the grading system
        Dim grading As New Classes.Data.School.GradingSystem
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID
        grading.SchoolID = SchoolID
        grading.ClassGroupID = dopClassGroup.SelectedValue
        grd.DataSource = Classes.Data.School.GradingSystem.Search(grading)
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtMarksFrom.Text = ""
        txtMarksTo.Text = ""
        ' Points is reset to "0" rather than left empty, so Short.Parse in btnSave gets a number
        ' when the user leaves it alone.
        txtPoints.Text = "0"
        txtGrade.Text = ""
        txtRemark.Text = ""
        txtMarksFrom.Focus()
    End Sub

    Protected Sub dopClassGroup_SelectedIndexChanged(sender As Object, e As EventArgs)
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' The row's own background is kept in originalstyle so the onmouseout handler can put
            ' it back.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class

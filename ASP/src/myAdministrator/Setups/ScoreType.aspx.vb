' Manages a school's score types for one class group: the user enters a name, a percentage and a
' sort index, and the page saves, lists and deletes them. Page_Load fills the class group list
' and, when an ID arrives in the query string, loads that record into the form. hdnID holds the ID
' of the record being edited, and hdnPercnt holds a percentage total that calc sets. btnSave_Click
' uses that total to keep the group's percentages at or below 100. Each save, delete or group
' change rebinds the grid through fillData, which also recomputes the total.
Imports VelveRia.Classes


Partial Class myAdministrator_Setups_ScoreType
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Runs only on the first request, so postbacks keep what the user typed.
        If Not Page.IsPostBack Then
            loadCombo()
            Try
                Dim ID As String = Request.QueryString("ID")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch ex As Exception
                Utilities.Alert.Show("The selected score type could not be loaded.")
            End Try
            txtScoreType.Focus()
        End If

    End Sub

    Private Sub loadCombo()
        ' Single quotes in the school ID are doubled so the value stays inside its SQL string
        ' literal.
        Dim str As String = "Select GroupID, Description from velveRia.ClassGroups where SchoolID = '" & New Utilities.GetUser().SchoolID.Replace("'", "''") & "'"
        Dim Utils As New Utilities.Utils
        Utils.PopulateCombos(dopClassGroup, str)
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        Dim m_Scoretype As VelveRia.Classes.Data.School.ScoreTypes = VelveRia.Classes.Data.School.ScoreTypes.Get(ID, SchoolID)
        hdnID.Value = m_Scoretype.ScoreTypeID
        Me.txtScoreType.Text = m_Scoretype.ScoreType
        Me.txtPercentage.Text = m_Scoretype.Percentage.ToString
        Me.dopClassGroup.SelectedValue = m_Scoretype.ClassGroupID
        Me.txtSIndex.Text = m_Scoretype.SortIndex.ToString
        ' calc sums every score type in the selected group, including this record, so its own
        ' share is subtracted next. Example: group total 80 and this record 30 leaves 50, and
        ' editing it to 45 passes the save check (50 + 45 = 95).
        calc()
        hdnPercnt.Value = (Decimal.Parse(hdnPercnt.Value) - Decimal.Parse(m_Scoretype.Percentage.ToString)).ToString
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not Page.IsValid Then Exit Sub
        ' Rejects the save when the stored total plus the entered percentage goes over 100;
        ' exactly 100 is allowed.
        If Decimal.Parse(hdnPercnt.Value) + Decimal.Parse(txtPercentage.Text) > 100 Then
            Utilities.Alert.Show("Total Score Percentage should not exceed 100%")
            Return
        End If
        Dim m_Scoretype As New VelveRia.Classes.Data.School.ScoreTypes
        m_Scoretype.SchoolID = New Utilities.GetUser().SchoolID

        Dim Util As Utilities.StringFunctions = New Utilities.StringFunctions
        ' An empty hdnID means a new record, so a fresh ID is generated; otherwise the existing ID
        ' is kept.
        If hdnID.Value.Length > 0 Then
            m_Scoretype.ScoreTypeID = hdnID.Value
        Else
            Dim g_ID As Utilities.GenerateID = New Utilities.GenerateID("SCR", "", "ScoreTypes", "ScoreTypeID", 4, 5)
            m_Scoretype.ScoreTypeID = g_ID.getID(2, "velveria")
        End If

        m_Scoretype.ScoreType = txtScoreType.Text
        m_Scoretype.Percentage = Decimal.Parse(txtPercentage.Text)
        m_Scoretype.ClassGroupID = Me.dopClassGroup.SelectedValue
        ' The text must parse as a Short, so values outside the Int16 range throw here.
        m_Scoretype.SortIndex = CInt(Short.Parse(txtSIndex.Text))
        If hdnID.Value.Length <= 0 Then
            m_Scoretype.Insert()
        Else
            m_Scoretype.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()

    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        Dim ScoreTypeID As String = grd.DataKeys(e.RowIndex).Values(0).ToString

        Dim m_Scoretype As VelveRia.Classes.Data.School.ScoreTypes = VelveRia.Classes.Data.School.ScoreTypes.Get(ScoreTypeID, SchoolID)

        m_Scoretype.Delete()
        ' Clears the form if the deleted row is the one being edited, so a later save cannot
        ' update a deleted record.
        If hdnID.Value = ScoreTypeID Then
            clear()
        End If
        fillData()
    End Sub

    Private Sub fillData()
        Dim m_ScoreType As New VelveRia.Classes.Data.School.ScoreTypes
        m_ScoreType.SchoolID = New Utilities.GetUser().SchoolID
        ' The grid only lists score types for the school and class group currently selected.
        m_ScoreType.ClassGroupID = dopClassGroup.SelectedValue

        Dim scorearray As VelveRia.Classes.Data.School.ScoreTypes() = VelveRia.Classes.Data.School.ScoreTypes.Search(m_ScoreType)
        grd.DataSource = scorearray
        grd.DataBind()

        ' After a save or delete, hdnPercnt again holds the full group total, with no record's
        ' share taken out.
        calc()
    End Sub

    Private Sub calc()
        Dim m_total As Decimal = 0
        Dim m_ScoreType As New VelveRia.Classes.Data.School.ScoreTypes
        m_ScoreType.SchoolID = New Utilities.GetUser().SchoolID
        m_ScoreType.ClassGroupID = dopClassGroup.SelectedValue

        Dim scorearray As VelveRia.Classes.Data.School.ScoreTypes() = VelveRia.Classes.Data.School.ScoreTypes.Search(m_ScoreType)
        For Each rs As VelveRia.Classes.Data.School.ScoreTypes In scorearray
            m_total = m_total + Decimal.Parse(rs.Percentage.ToString)
        Next
        hdnPercnt.Value = m_total.ToString
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        ' Percentage resets to "0" rather than blank, so the next save check can still parse it.
        Me.txtPercentage.Text = "0"
        Me.txtScoreType.Text = ""
        txtSIndex.Text = ""
        Me.txtScoreType.Focus()
    End Sub

    Protected Sub dopClassGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillData()
    End Sub

End Class

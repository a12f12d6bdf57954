' Manages exam types for the user's school, filtered by class group and score type. Changing the
' class group reloads the score types through loadScoreType, which in turn rebinds the grid
' through FillData, so both drop-downs decide which rows are shown. An ExamTypeID in the query
' string loads that exam type into the form. The hidden hdnExamTypeID then makes btnSave_Click
' update the record instead of inserting a new one.
Imports VelveRia.Classes
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic.FileIO
Imports System.Data
Imports System.Data.SqlClient

Partial Class myAdministrator_Setups_Exam
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            Try
                Dim examTypeID As String = Request.QueryString("ExamTypeID")
                Dim schoolID As String = New Utilities.GetUser().SchoolID
                ' Any exception raised while loading is reported with an alert. Because
                ' getExamType fills the controls one by one, the form may be left partly filled.
                If Not String.IsNullOrEmpty(examTypeID) Then getExamType(examTypeID, schoolID)
            Catch ex As Exception
                Utilities.Alert.Show("The exam type could not be loaded.")
            End Try
        End If
    End Sub

    Private Sub calc(ByVal ScoreTypeID As String)
        Dim parSum As Decimal = 0
        Dim criteria As New Data.School.ExamTypes
        criteria.SchoolID = New Utilities.GetUser().SchoolID
        criteria.ScoreTypeID = ScoreTypeID
        criteria.ClassGroupID = dopClassGroup.SelectedValue
        Dim items() As Data.School.ExamTypes = Data.School.ExamTypes.Search(criteria)
        For Each item As Data.School.ExamTypes In items
            parSum = parSum + Decimal.Parse(item.Percentage.ToString)
        Next
        hdnPercnt.Value = parSum.ToString
    End Sub

    Private Sub loadCombo()
        Dim sql As String = "Select GroupID, Description from velveRia.ClassGroups where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopClassGroup, sql)
    End Sub

    Public Sub loadScoreType()
        dopScoreType.Items.Clear()
        ' The list is emptied first so that it holds only the score types for the newly selected
        ' class group. The query is further restricted to the user's school.
        Dim sql As String = "Select ScoreType, ScoreTypeID from velveRia.ScoreTypes where ClassGroupID='" & dopClassGroup.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopScoreType, sql)
        ' After the list is repopulated, the grid is rebound for whichever score type is now
        ' selected.
        FillData(dopScoreType.SelectedValue)
    End Sub

    Private Sub getExamType(ByVal examTypeID As String, ByVal schoolID As String)
        Dim item As Data.School.ExamTypes = Data.School.ExamTypes.Get(examTypeID, schoolID)
        txtExamType.Text = item.ExamType
        hdnExamTypeID.Value = item.ExamTypeID
        txtPercentage.Text = Convert.ToString(item.Percentage)
        ' The class group has to be set before loadScoreType runs, because that query reads
        ' dopClassGroup.SelectedValue. The stored score type is then picked from the freshly
        ' loaded list, and the grid is rebound for it.
        dopClassGroup.SelectedValue = item.ClassGroupID

        txtSIndex.Text = item.SortIndex.ToString
        loadScoreType()
        dopScoreType.SelectedValue = item.ScoreTypeID
        FillData(dopScoreType.SelectedValue)
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim e_examType As New Data.School.ExamTypes
        Dim sf As New Utilities.StringFunctions
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        If hdnExamTypeID.Value.Length > 0 Then
            e_examType.ExamTypeID = hdnExamTypeID.Value
            e_examType.SchoolID = schoolID
        Else
            Dim genID As New Utilities.GenerateID("Ex", "", "ExamTypes", "ExamTypeID", 3, 5)
            e_examType.ExamTypeID = genID.getID(3, "velveria")
            e_examType.SchoolID = schoolID
        End If
        ' An empty or non-numeric sort index or percentage throws here. This handler catches
        ' nothing, so nothing is saved in that case.
        e_examType.SortIndex = Short.Parse(txtSIndex.Text)
        e_examType.ExamType = sf.Title(txtExamType.Text)
        e_examType.Percentage = Convert.ToDecimal(txtPercentage.Text)
        e_examType.ScoreTypeID = dopScoreType.SelectedValue
        e_examType.ClassGroupID = dopClassGroup.SelectedValue

        ' Whether the record is inserted or updated depends only on the hidden ID, not on whether
        ' a matching record already exists.
        If hdnExamTypeID.Value.Length <= 0 Then
            e_examType.Insert()
        Else
            e_examType.Update()
        End If

        ' The grid is rebound before the form is cleared. clear leaves both drop-downs unchanged,
        ' so the grid keeps showing the same class group and score type.
        FillData(dopScoreType.SelectedValue)
        clear()
    End Sub

    Private Sub FillData(ByVal ScoreTypeID As String)
        Dim criteria As New Data.School.ExamTypes
        criteria.SchoolID = New Utilities.GetUser().SchoolID
        criteria.ScoreTypeID = ScoreTypeID
        criteria.ClassGroupID = dopClassGroup.SelectedValue
        Dim scs() As Data.School.ExamTypes = Data.School.ExamTypes.Search(criteria)
        grdExamTypes.DataSource = scs
        grdExamTypes.DataBind()
    End Sub

    Private Sub clear()
        txtExamType.Text = ""
        txtPercentage.Text = ""
        hdnExamTypeID.Value = ""
        txtSIndex.Text = ""
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        ' The first data key of the row is the exam type ID, which is looked up together with the
        ' user's school.
        Dim ExamTypeID As String = grdExamTypes.DataKeys(e.RowIndex).Values(0).ToString
        Dim item As Data.School.ExamTypes = Data.School.ExamTypes.Get(ExamTypeID, schoolID)
        ' A failed delete is reported with an alert. In either case the grid is rebound
        ' afterwards.
        Try
            item.Delete()
            If hdnExamTypeID.Value = ExamTypeID Then
                clear()
            End If
        Catch
            Utilities.Alert.Show("The exam type could not be deleted.")
        End Try
        FillData(dopScoreType.SelectedValue)
    End Sub

    Protected Sub dopScoreType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData(dopScoreType.SelectedValue)
    End Sub

    Protected Sub dopClassGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        loadScoreType()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' On mouseover the row's current background colour is stored in a custom property on
            ' the row element. On mouseout that stored colour is put back, so rows keep any colour
            ' they already had.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

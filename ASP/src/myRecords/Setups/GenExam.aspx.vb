' Sets up the general exams of the current user's school, one term at a time. On the first request
' it fills the academic-year list, then the term list for that year, and shows the exams of the
' selected term. An ID in the query string opens that exam for editing. hdnID holds the exam being
' edited and is empty while adding. hdnTermID holds the term the exam is saved under, and save
' falls back to drpCurrentTerm when it is empty. clear empties both fields, which puts the form
' back into add mode.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Class myRecords_Setups_GenExam
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            ' loadCombo runs first so drpCurrentTerm has a value to read. An empty value lists
            ' exams with no term filter.
            fillData(drpCurrentTerm.SelectedValue)
            Dim qsID As String = Me.Request.QueryString("ID")
            If Not (qsID Is Nothing) Then
                getDetails(qsID)
            End If
        End If
    End Sub
    Private Sub getDetails(ByVal id As String)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        Try
            Dim gen As VelveRia.Classes.Data.School.GenExamSetup = VelveRia.Classes.Data.School.GenExamSetup.Get(SchoolID, id)
            ' Keeps the loaded exam's term, so saving writes the exam back under that term even if
            ' drpCurrentTerm shows another one.
            hdnTermID.Value = gen.TermID
            hdnID.Value = id
            txtExamName.Text = gen.ExamName
            txtTotalMark.Text = gen.TotalMarks.ToString
            ' OnTermReport is written as lowercase "true" or "false", so radonRep's item values
            ' must use those strings for Convert.ToBoolean in btnSave_Click.
            radonRep.SelectedValue = (gen.OnTermReport.ToString).ToLower

        Catch
        End Try
    End Sub
    Private Sub fillData(ByVal term As String)
        Dim gen As New VelveRia.Classes.Data.School.GenExamSetup
        ' An empty term leaves TermID unset, so Search gets no term to filter by.
        If term.Length > 0 Then
            gen.TermID = term
        End If
        Dim ge() As VelveRia.Classes.Data.School.GenExamSetup
        ge = VelveRia.Classes.Data.School.GenExamSetup.Search(gen)
        grd.DataSource = ge
        grd.DataBind()

    End Sub
    Private Sub loadCombo()
        Dim strSQL0 As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim strSQL1 As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & New Utilities.GetUser().SchoolID & "' order by IsCurrent desc"

        Dim U As New Utils
        Call U.PopulateCombos(drpCurrentAcademicYear, strSQL1)
        ' fillTerm reads drpCurrentAcademicYear.SelectedValue, so it must run after the year list
        ' is filled.
        fillTerm()

    End Sub

    Private Sub fillTerm()
        Dim U As New Utils
        Dim strSQL2 As String = " Select TermID,TermName from velveria.Term where " & _
                                " YearID= '" & drpCurrentAcademicYear.SelectedValue & _
                                "' and SchoolID = '" & New Utilities.GetUser().SchoolID & _
                                "' order by IsCurrent desc"
        Call U.PopulateCombos(drpCurrentTerm, strSQL2)
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ge As New VelveRia.Classes.Data.School.GenExamSetup
        ' A non-empty hdnID means an existing exam is being edited. A new ExamID is generated only
        ' when adding.
        If hdnID.Value.Length > 0 Then
            ge.ExamID = hdnID.Value
        Else
            ge.ExamID = getExamID()
        End If

        ge.ExamName = txtExamName.Text
        If hdnTermID.Value.Length > 0 Then
            ge.TermID = hdnTermID.Value
        Else
            ge.TermID = drpCurrentTerm.SelectedValue
        End If
        ' CDbl throws on blank or non-numeric text, and this line is outside both Try blocks.
        ge.TotalMarks = CDbl(txtTotalMark.Text)
        ge.SchoolID = New Utilities.GetUser().SchoolID
        ge.OnTermReport = Convert.ToBoolean(radonRep.SelectedValue)
        If hdnID.Value.Length > 0 Then
            'Update   
            Try
                ge.Update()
                Utilities.Alert.Show("Saved Successfully!")
                Call clear()
            Catch
                Utilities.Alert.Show("Error in Saving")
            End Try

        Else
            'Save
            Try
                ge.Insert()
                Utilities.Alert.Show("Saved Successfully")
                Call clear()
            Catch
                Utilities.Alert.Show("Error in Saving")
            End Try
        End If
        ' The grid is reloaded for the term in the dropdown whether or not the save succeeded.
        fillData(drpCurrentTerm.SelectedValue)
    End Sub

    Private Function getExamID() As String
        Dim gn As New Utilities.GenerateID("GE", "", "GenExamSetup", "ExamID", 3, 5)
        Return gn.getID(3, "velveria")
    End Function
    Private Sub clear()
        hdnID.Value = ""
        hdnTermID.Value = ""
        txtExamName.Text = ""
        txtTotalMark.Text = ""
        radonRep.SelectedValue = "true"
        txtExamName.Focus()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = New Utilities.GetUser().SchoolID
        ' The first data key of the clicked row is the ExamID.
        Dim ExamID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim ge As VelveRia.Classes.Data.School.GenExamSetup = VelveRia.Classes.Data.School.GenExamSetup.Get(SchoolID, ExamID)
        Try
            ge.Delete()
            ' If the deleted exam is open in the form, clear returns the form to add mode so the
            ' next save does not update the deleted exam.
            If hdnID.Value = ExamID Then
                Call clear()
            End If
            fillData(drpCurrentTerm.SelectedValue)
        Catch
            Utilities.Alert.Show("Error in Deleting")
        End Try

    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
        ' The terms of the newly chosen year replace the old list, so the term held in hdnTermID
        ' is dropped.
        hdnTermID.Value = ""
        fillData(drpCurrentTerm.SelectedValue)
    End Sub

    Protected Sub drpCurrentTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Picking a term stores it in hdnTermID, so the next save uses this term.
        hdnTermID.Value = drpCurrentTerm.SelectedValue
        fillData(hdnTermID.Value)
    End Sub
End Class

' Manages the external exams of the current user's school, with a form to add or edit one exam and
' a grid that lists them all. The hidden field hdnExamID holds the edit state between requests.
' When it is empty, saving generates a new ID and inserts; otherwise saving updates the exam with
' that ID. On first load, an ExamID query string fills the form for editing. Every save or delete
' rebinds the grid through FillData and can clear the form.
Imports System.Data.SqlClient

Partial Public Class myRecords_Setups_ExternalExt
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not Page.IsPostBack Then
            FillData()

            ' Errors from reading the query string or loading the exam are swallowed, so the page
            ' still shows the grid with a blank form.
            Try
                Dim exID As String = Request.QueryString("ExamID")
                Dim schCode As String = New VelveRia.Classes.Utilities.GetUser().SchoolID

                If Not String.IsNullOrEmpty(exID) Then
                    getExam(exID, schCode)

                End If

            Catch

            End Try

        End If

    End Sub

    Private Sub getExam(ByVal examID As String, ByVal schoolID As String)
        Try
            Dim ex As VelveRia.Classes.Data.School.ExternalExams = VelveRia.Classes.Data.School.ExternalExams.Get(examID, schoolID)

            '' populating form with model object's data
            txtExamName.Text = ex.ExamName
            txtOrganisedBy.Text = ex.OrganisedBy
            txtNotes.Text = ex.Notes
            ' Storing the ID here makes the next save an update instead of an insert.
            hdnExamID.Value = examID

        Catch

        End Try

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim ext As New VelveRia.Classes.Data.School.ExternalExams()

        Dim schCode As String = New VelveRia.Classes.Utilities.GetUser().SchoolID

        If hdnExamID.Value.Length > 0 Then
            ext.ExamID = hdnExamID.Value
        Else
            ' Only new exams get an ID from GenerateID; edits keep the ID held in the hidden
            ' field.
            Dim genID As VelveRia.Classes.Utilities.GenerateID = New VelveRia.Classes.Utilities.GenerateID("Ex", "", "ExternalExams", "ExamID", 3, 5)
            ext.ExamID = genID.getID(3, "velveria")
        End If

        ext.SchoolID = schCode
        ext.ExamName = txtExamName.Text
        ext.OrganisedBy = txtOrganisedBy.Text
        ext.Notes = txtNotes.Text

        If hdnExamID.Value.Length <= 0 Then
            ext.Insert()

        Else
            ext.Update()

        End If

        ' Rebinding first shows the saved exam in the grid. Clearing afterwards empties hdnExamID,
        ' so the next save inserts.
        FillData()

        '' Cleanup
        clear()

    End Sub

    Private Sub FillData()
        Dim ext As New VelveRia.Classes.Data.School.ExternalExams
        ext.SchoolID = New VelveRia.Classes.Utilities.GetUser().SchoolID

        Dim exam() As VelveRia.Classes.Data.School.ExternalExams = VelveRia.Classes.Data.School.ExternalExams.Search(ext)
        grd.DataSource = exam
        grd.DataBind()

    End Sub

    Private Sub clear()
        txtExamName.Text = ""
        txtOrganisedBy.Text = ""
        txtNotes.Text = ""
        hdnExamID.Value = ""

    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        ' The first data key value of the clicked row is taken as that row's exam ID.
        Dim examID As String = grd.DataKeys(e.RowIndex).Values(0).ToString

        Try
            Dim ex As VelveRia.Classes.Data.School.ExternalExams = VelveRia.Classes.Data.School.ExternalExams.Get(examID, schoolID)
            ex.Delete()
            ' The form is cleared only when the deleted exam is the one being edited, so a later
            ' save does not update a removed exam.
            If hdnExamID.Value = examID Then
                clear()
            End If

            '' Refreshing grid
            FillData()

        Catch
            VelveRia.Classes.Utilities.Alert.Show("The exam could not be deleted.")
            FillData()

        End Try

    End Sub
End Class

' Manages the per-subject grades and remarks recorded for one student's external exam, which is
' identified by session values set elsewhere. The grid lists the detail rows for that exam. Saving
' either inserts a new row under a generated ID or updates the row chosen for editing, whose ID is
' tracked in hdnExamID. Each save or delete rebinds the grid.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Public Class myRecords_Students_ExtExamDetails
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            ' Without both session values the page cannot tell which exam it belongs to, so it
            ' sends the user back to the exam list; Redirect ends the response, so the code below
            ' is not reached.
            If Session("StudentID") IsNot Nothing AndAlso Session("StdExamID") IsNot Nothing Then
                txtStudentID.Text = Session("StudentID").ToString()
                txtName.Text = FieldNames.StudentName(Session("StudentID"))
                txtExamName.Text = FieldNames.ExExamName(Session("ExtID"))
                hdnExtExamID.Value = Session("StdExamID").ToString()
                FillData()
            Else
                Response.Redirect("ExternalExams.aspx")
            End If
            loadCombo()
            Try
                Dim examID As String = Request.QueryString("ExamID")
                Dim StdExtID As String = Request.QueryString("StdExamID")

                ' A detail is loaded for editing only when the query string's exam matches the one
                ' taken from the session, so a link cannot open details of a different exam.
                If Not String.IsNullOrEmpty(examID) AndAlso Not String.IsNullOrEmpty(StdExtID) _
                   AndAlso StdExtID = hdnExtExamID.Value Then

                    getStdExamsDetails(examID, StdExtID)
                End If
            Catch
            End Try

        End If
    End Sub

    Private Sub loadCombo()
        Dim SQL As String = "Select SubjectID, SubjectName from velveRia.Subjects where SchoolID = '" & New GetUser().SchoolID & "'"
        Dim u As Utils = New Utils()
        u.PopulateCombos(Me.dopSubject, SQL)
    End Sub

    Private Sub getStdExamsDetails(ByVal examID As String, ByVal StdExamID As String)
        Dim sted As StudentExtExamsDetails = StudentExtExamsDetails.Get(examID, StdExamID)
        Me.dopSubject.SelectedValue = sted.SubjectID
        Me.txtGrade.Text = sted.Grade
        Me.txtRemark.Text = sted.Remark
        ' Setting hdnExamID switches the next save from insert to update.
        hdnExamID.Value = examID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ed As StudentExtExamsDetails = New StudentExtExamsDetails()
        Dim schoolID As String = New GetUser().SchoolID
        ' An empty hdnExamID means a new detail, so an ID with the ED prefix is generated;
        ' otherwise the edited row's ID is reused.
        If hdnExamID.Value.Length > 0 Then
            ed.ExamID = hdnExamID.Value
        Else
            Dim gid As GenerateID = New GenerateID("ED", "", _
               "StudentExtExamsDetails", "ExamID", 3, 10)
            ed.ExamID = gid.getID(8, "velveria")
        End If

        ed.StdExtExamID = hdnExtExamID.Value
        ed.SubjectID = Me.dopSubject.SelectedValue
        ed.Grade = Me.txtGrade.Text
        ed.Remark = Me.txtRemark.Text
        If hdnExamID.Value.Length <= 0 Then
            ed.Insert()
        Else
            ed.Update()
        End If
        FillData()
        ' Clearing empties hdnExamID, so the next save starts a new record.
        clear()
    End Sub

    Private Sub FillData()
        Dim sted As StudentExtExamsDetails = New StudentExtExamsDetails()
        sted.StdExtExamID = hdnExtExamID.Value
        ' The object passed to Search carries only the exam ID, and that selects the rows shown.
        Dim arrSted As StudentExtExamsDetails() = StudentExtExamsDetails.Search(sted)
        grd.DataSource = arrSted
        grd.DataBind()
    End Sub

    Private Sub clear()
        Me.txtGrade.Text = ""
        Me.txtRemark.Text = ""
        Me.dopSubject.SelectedIndex = -1
        hdnExamID.Value = ""
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim schoolID As String = New GetUser().SchoolID
        Dim ExamID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim sted As StudentExtExamsDetails = StudentExtExamsDetails.Get(ExamID, hdnExtExamID.Value)
        Try
            sted.Delete()
            ' If the deleted row is the one loaded in the form, the form is cleared so that a
            ' later save does not update a row that no longer exists.
            If hdnExamID.Value = ExamID Then
                clear()
            End If
            FillData()

        Catch
            FillData()
            Alert.Show("The record could not be deleted.")
        End Try
    End Sub
End Class

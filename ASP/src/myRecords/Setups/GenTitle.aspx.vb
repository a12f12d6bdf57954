' Edits one school's report title: the first load fills the text box from the stored record for
' the current user's school, and saving writes the box back.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities

Partial Class myRecords_Setups_GenTitle
    Inherits Utilities.BasePage
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Loading only on the first request keeps a postback from overwriting the user's typed
        ' title.
        If Not IsPostBack Then
            Call getTitle()
        End If
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schGen As New VelveRia.Classes.Data.School.GenExamTitle
        schGen.SchoolID = New Utilities.GetUser().SchoolID
        schGen.ReportTitle = txtRepTitle.Text
        ' Any exception from Update, not only a missing row, leads to Insert.
        Try
            schGen.Update()
        Catch
            schGen.Insert()
        End Try
        Utilities.Alert.Show("Saved!")
    End Sub
    Private Sub getTitle()
        ' Any load error is swallowed, leaving the box as it was.
        Try
            Dim schGen As VelveRia.Classes.Data.School.GenExamTitle = VelveRia.Classes.Data.School.GenExamTitle.Get(New Utilities.GetUser().SchoolID)
            txtRepTitle.Text = schGen.ReportTitle
        Catch
        End Try
    End Sub
End Class

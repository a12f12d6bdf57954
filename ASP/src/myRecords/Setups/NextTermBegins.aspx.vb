' Lets the user view and set the date the next term begins, stored for each school and its current
' term. On first load, fill shows the current term's name and academic year and preselects any
' saved date. Saving writes the picked date for that same school and term.
Imports System.Data.SqlClient

Imports BasicFrame.WebControls
Imports VelveRia.Classes

Partial Public Class myRecords_Setups_NextTermBegins
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not IsPostBack Then fill()

    End Sub

    Private Sub fill()

        Dim schCode As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        Dim currentTerm As String = New VelveRia.Classes.Utilities.school(schCode).getCurrentTerm()

        lblCurrentTerm.Text = VelveRia.Classes.Utilities.FieldNames.TermName(currentTerm) & " [" & VelveRia.Classes.Utilities.FieldNames.TermAccYear(currentTerm) & "]"

        Try

            ' If loading the record fails, the error is swallowed and the picker's date is left
            ' unchanged.
            Dim t As VelveRia.Classes.Data.School.NextTermBegins = VelveRia.Classes.Data.School.NextTermBegins.Get(schCode, currentTerm)

            dpNextTerm.SelectedDate = t.BeginDate

        Catch

        End Try

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim nxtBegins As New VelveRia.Classes.Data.School.NextTermBegins()

        nxtBegins.SchoolID = New VelveRia.Classes.Utilities.GetUser().SchoolID

        nxtBegins.TermID = New VelveRia.Classes.Utilities.school(nxtBegins.SchoolID).getCurrentTerm
        nxtBegins.BeginDate = dpNextTerm.SelectedDate

        Try

            ' A failing Update falls back to Insert, so one button both creates and changes the
            ' record.
            nxtBegins.Update()

        Catch

            nxtBegins.Insert()

        End Try

        VelveRia.Classes.Utilities.Alert.Show("Saved Successfully")


    End Sub

End Class

' Decides on first load whether the general exams panel is shown. It reads the current school's
' optional component setup rows and looks up each row's component. A component whose name contains
' "General Exams" sets the panel's visibility from that row's Enabled flag.
Imports System.Data.SqlClient

Public Class myRecords_Setups_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected pnlGenExams As System.Web.UI.WebControls.Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            optComponents()
        End If
    End Sub
    Private Sub optComponents()
        Dim ocs As New VelveRia.Classes.Data.School.OptCompSetup With {.SchoolID = (New VelveRia.Classes.Utilities.GetUser).SchoolID}
        Dim ar As VelveRia.Classes.Data.School.OptCompSetup() = VelveRia.Classes.Data.School.OptCompSetup.Search(ocs)
        ' With no setup rows for the school, the panel is hidden and no components are looked up.
        If ar.Length <= 0 Then
            pnlGenExams.Visible = False
            Exit Sub
        End If
        ' Rows whose component does not match leave visibility untouched; if several rows match,
        ' the last one in the array decides.
        For i As Integer = 0 To ar.Length - 1

            Dim comp As VelveRia.Classes.Data.School.OptComponents = VelveRia.Classes.Data.School.OptComponents.Get(ar(i).CompID)
            If comp.Component.Contains("General Exams") Then
                ' Enabled is read through Value, so a matching row must carry a value here.
                If ar(i).Enabled.Value Then
                    pnlGenExams.Visible = True
                Else
                    pnlGenExams.Visible = False
                End If
            End If

        Next
    End Sub

End Class

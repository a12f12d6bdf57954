' Shows or hides the general exams panel based on the school's optional component setups. On the
' first load it reads the setups for the school and looks up each one's component. Where the
' component name contains "General Exams", the setup's Enabled flag sets the panel's visibility.
Imports VelveRia.Classes.Utilities
Imports VelveRia.BasicFrame.WebControls
Imports VelveRia.Resources
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.Finance
Imports VelveRia.Classes.Data.Message
Imports VelveRia.EPlus
Imports VelveRia
Imports VelveRia.Classes.Data.School

Partial Class myRecords_Classes_Default
    Inherits BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            optComponents()
        End If
    End Sub

    Private Sub optComponents()
        Dim optComp As New OptCompSetup
        optComp.SchoolID = (New GetUser).SchoolID
        Dim optCompSetups As OptCompSetup() = OptCompSetup.Search(optComp)
        ' With no setups the panel is hidden. If there are setups but none match, the panel keeps
        ' its markup default.
        If optCompSetups.Length > 0 Then

            For i As Integer = 0 To optCompSetups.Length - 1

                Dim compSetup As OptComponents = VelveRia.Classes.Data.School.OptComponents.Get(optCompSetups(i).CompID)

                ' If several setups match, the last one in the array decides the visibility.
                If compSetup.Component.Contains("General Exams") Then
                    If optCompSetups(i).Enabled.Value Then
                        pnlGenExams.Visible = True
                    Else
                        pnlGenExams.Visible = False
                    End If
                End If

            Next

        Else
            pnlGenExams.Visible = False
        End If

    End Sub
End Class

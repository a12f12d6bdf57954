' On first load, the page fills a dropdown of term report templates, preselects the stored setting
' with Id 1, and shows or hides the general exams panel based on the school's optional components.
' Saving writes the chosen template and checkbox to the setting with Id 1, trying an update first
' and falling back to an insert if it throws.
Imports System.Data.SqlClient
Imports System.Web
Imports VelveRia.Classes
Imports System.Web.UI.WebControls

Public Class myAdministrator_Setups_TermRep
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected lbTable As Label
    Protected lblinform As Label
    Protected lbTitle As Label
    Protected dopTermReps As DropDownList
    Protected reqType As RequiredFieldValidator
    Protected lblGenExam As Label
    Protected chkGenExam As CheckBox
    Protected pnlGenExams As Panel
    Protected btnSave As Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Loading only on first request keeps postbacks from repopulating the combo and resetting
        ' the user's selection before btnSave_Click reads it.
        If Not IsPostBack Then
            loadCombo()
            getDetail()
            optComponents()
        End If
    End Sub

    Private Sub loadCombo()
        Dim sSQL As String = "Select ID, [Name] from velveRia.TermRepTemplates"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopTermReps, sSQL)
    End Sub

#Region "Object control events"
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim oData As New Data.School.TermRptSetting
        oData.Id = 1
        oData.RepID = dopTermReps.SelectedValue
        If pnlGenExams.Visible = True Then
            oData.GenExam = chkGenExam.Checked
        Else
            oData.GenExam = False
        End If
        ' Any exception from Update, not only a missing row, leads to an Insert attempt.
        Try
            oData.Update()
        Catch
            oData.Insert()
        End Try

        Utilities.Alert.Show("Successfully Saved!")

    End Sub
#End Region

#Region "Methods"

    Private Sub getDetail()
        Try
            ' If the setting with Id 1 cannot be read or applied (for example, if GenExam has no
            ' value), the empty catch leaves the dropdown and checkbox at their defaults.
            Dim d As Data.School.TermRptSetting = Data.School.TermRptSetting.Get(1)

            dopTermReps.SelectedValue = d.RepID
            chkGenExam.Checked = d.GenExam.Value
        Catch
        End Try
    End Sub

    Private Sub optComponents()
        'Show General Exams if optional component is active'
        Dim oData As New Data.School.OptCompSetup
        oData.SchoolID = New Utilities.GetUser().SchoolID
        Dim CompSetup() As Data.School.OptCompSetup = Data.School.OptCompSetup.Search(oData)
        If CompSetup.Length > 0 Then
            For i = 0 To CompSetup.Length - 1 Step 1
                Dim d As Data.School.OptComponents = Data.School.OptComponents.Get(CompSetup(i).CompID)
                ' Each matching component overwrites visibility, so with several matches the last
                ' one in the search result decides; with no match the panel keeps its markup
                ' visibility.
                If d.Component.Contains("General Exams") Then
                    If CompSetup(i).Enabled Then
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

#End Region

End Class

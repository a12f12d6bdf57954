' Stores per-school settings that say whether a student report shows a picture. It uses the same
' grid-plus-form pattern: on first load the grid is filled, the report dropdown is loaded from the
' StudentReports table, and if the query string has both ID and ReportName, that setting is
' loaded. hdnID holds the setting key. When it is empty, saving inserts with a generated
' SettingID, and when it is set, saving updates that setting. Grid paging refetches the rows for
' the current school.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes

Partial Public Class myAdministrator_Setups_StudentRptPic
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            fillData()

            loadCombo()

            'if user came to edit the record
            Try
                Dim ID As String = Request.QueryString("ID")
                Dim ReportName As String = Request.QueryString("ReportName")
                ' Both values are needed to find a setting; if either is missing, the page shows a
                ' blank add form.
                If Not String.IsNullOrEmpty(ID) AndAlso Not String.IsNullOrEmpty(ReportName) Then
                    getDetail(ID, ReportName)
                End If
            Catch
                'do nothing
            End Try
            dopReport.Focus()
        End If
    End Sub

    Private Sub loadCombo()
        ' getDetail selects from these names, so a stored ReportName that is not in this list
        ' makes SelectedValue throw, and the catch below leaves the form blank.
        Dim sql As String = "Select ReportName from velveRia.StudentReports "
        Call New Utils().PopulateCombos(dopReport, sql)
    End Sub

    Private Sub getDetail(ByVal ID As String, ByVal ReportName As String)
        Try
            Dim SchoolID As String = New GetUser().SchoolID
            Dim rpt As StdPicRptSettings = StdPicRptSettings.Get(ID, SchoolID, ReportName)

            dopReport.SelectedValue = rpt.ReportName
            ' Boolean.ToString gives "True" or "False"; lowering it matches the "true"/"false"
            ' radio values used by clear.
            radShowPicture.SelectedValue = rpt.ShowPic.ToString().ToLower()
            ' Set last, so if any earlier step throws, hdnID stays empty and a save inserts
            ' instead of updating.
            hdnID.Value = rpt.SettingID
        Catch
            'do nothing
        End Try
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim rpt As New StdPicRptSettings()

        rpt.SchoolD = New GetUser().SchoolID

        If hdnID.Value.Length > 0 Then
            rpt.SettingID = hdnID.Value
        Else
            'generate SettingID if Add Mode
            Dim gen As New GenerateID("ST", "", "StdPicRptSettings", "SettingID", 3, 5)
            rpt.SettingID = gen.getID(3, "velveria")
        End If
        rpt.ReportName = dopReport.SelectedValue
        ' Boolean.Parse accepts only true/false in any case, so the radio item values must stay
        ' "true" and "false"; an empty selection throws.
        rpt.ShowPic = Boolean.Parse(radShowPicture.SelectedValue)

        If hdnID.Value.Length > 0 Then
            rpt.Update()
        Else
            rpt.Insert()
        End If

        Alert.Show("Saved Successfully")

        clear()
        fillData()
    End Sub

    Private Sub fillData()
        Dim dbc As New StdPicRptSettings()

        dbc.SchoolD = New GetUser().SchoolID

        Dim CInfo As StdPicRptSettings() = StdPicRptSettings.Search(dbc)
        grd.DataSource = CInfo
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        ' Resets the form to add mode with the first report selected.
        dopReport.SelectedIndex = 0
        radShowPicture.SelectedValue = "false"
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The grid is bound in code, so it must be rebound after the page index changes.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub
End Class

' Keeps one permit setup (percentage and expiry) per school. Page_Load shows the first setup found
' for the user's school. btnSave_Click deletes all of the school's setups and inserts the new one;
' if that insert fails, it reinserts the previous rows and rethrows.
Imports VelveRia.Classes
Imports System.Web.SessionState

Partial Class myAdministrator_Setups_Permit
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim schoolID As String = (New Utilities.GetUser()).SchoolID
            Dim percentID As New Data.School.PermitSetup
            percentID.SchoolID = schoolID
            Dim results() As Data.School.PermitSetup = Data.School.PermitSetup.Search(percentID)

            ' With no stored setup, both fields keep their defaults.
            If results.Length > 0 Then
                txtPercentage.Text = results(0).Percentage.ToString
                dpExpiry.SelectedValue = results(0).Expiry.Value

            End If
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schoolID As String = (New Utilities.GetUser()).SchoolID
        Dim dUtil As New Utilities.Services.DataUtil
        Dim genID As New Utilities.GenerateID("PMT", "", "PermitSetup", "SetupID", 4, 5)
        Dim p As New Data.School.PermitSetup
        p.SchoolID = schoolID
        ' Decimal.Parse throws on non-numeric input here, before anything has been deleted.
        p.Percentage = Decimal.Parse(txtPercentage.Text)
        p.Expiry = dpExpiry.SelectedDate

        Dim existing As New Data.School.PermitSetup
        existing.SchoolID = schoolID
        ' The existing rows are read before the delete so they can be put back if the insert
        ' fails.
        Dim previous() As Data.School.PermitSetup = Data.School.PermitSetup.Search(existing)
        ' All setups of this school are removed before the insert, so a successful save leaves one row, which
        ' Page_Load reads as results(0).
        dUtil.CustomUpdate("delete from velveria.PermitSetup where SchoolID = '" & schoolID.Replace("'", "''") & "'")
        Try
            p.Insert()
        Catch
            ' The restore runs only on a failed insert; the original exception is then rethrown,
            ' so no success alert is shown.
            For Each old As Data.School.PermitSetup In previous
                old.Insert()
            Next
            Throw
        End Try
        Utilities.Alert.Show("Saved Successfully")

    End Sub
End Class

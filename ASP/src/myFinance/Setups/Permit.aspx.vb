' Loads and saves one percentage and one expiry date for the current user's school. On first load,
' fill copies the stored PermitSetup into the text box and date picker. On save, a new PermitSetup
' is built from the form, and it is updated or, if that throws, inserted.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School

Public Class myFinance_Setups_Permit
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected lbTitle As System.Web.UI.WebControls.Label
    Protected txtPercentage As System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator3 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected RangeValidator1 As System.Web.UI.WebControls.RangeValidator
    Protected lblBeginDate As System.Web.UI.WebControls.Label
    Protected dpExpiry As Global.BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then

            fill()
        End If
    End Sub

    Private Sub fill()
        Dim _schoolID As String = (New Utilities.GetUser).SchoolID
        ' Any exception here is swallowed, so the form stays empty or only partly filled.
        Try
            Dim _perm As PermitSetup = PermitSetup.Get(_schoolID)
            txtPercentage.Text = _perm.Percentage.ToString
            ' If this throws, the percentage set above stays shown and the date stays unset.
            dpExpiry.SelectedValue = _perm.Expiry.Value
        Catch
        End Try

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim _permit As New PermitSetup
        _permit.SchoolID = (New Utilities.GetUser).SchoolID
        ' Decimal.Parse throws on non-numeric text before any save is tried.
        _permit.Percentage = Decimal.Parse(txtPercentage.Text)
        _permit.Expiry = dpExpiry.SelectedDate
        ' Any failure of Update, not only a missing row, leads to Insert, and an Insert error
        ' skips the alert.
        Try
            _permit.Update()
        Catch
            _permit.Insert()
        End Try
        Utilities.Alert.Show("Saved Successfully")
    End Sub

End Class

' Loads and saves a school's payment rules (whether back-dated and future-dated payments are
' allowed, and whether payments are itemized) and the receipt templates used for fees and for
' other payments. On first load, combos fills both template lists before fill selects the stored
' values, because a SelectedValue can only pick an item that is already in the list. Save writes
' the PaymentSettings record first and then the two template IDs on the School record.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Class myFinance_Setups_PaymentSettings
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            combos()
            fill()
        End If
    End Sub
    Private Sub combos()
        Dim util As New Utils
        ' Templates are split by their ForFees flag, and each entry's text is its Name and
        ' Dimension joined by a comma.
        Dim sql As String = "Select ID, Name + ', '+ Dimension as Template from velveRia.RecieptTemplates where ForFees='true'"
        Dim sql2 As String = "Select ID, Name + ', '+ Dimension as Template from velveRia.RecieptTemplates where ForFees='false'"
        util.PopulateCombos(drpFees, sql)
        util.PopulateCombos(drpOtherPmt, sql2)
    End Sub
    Private Sub fill()
        Dim schoolID As String = (New GetUser).SchoolID
        Try
            Dim item As PaymentSettings = PaymentSettings.Get(schoolID)
            ' The radio lists hold lowercase values, so a stored True becomes "true" to match an
            ' item.
            radAllowBackward.SelectedValue = item.AllowBackDate.ToString.ToLower
            radAllowFuture.SelectedValue = item.AllowFutureDate.ToString.ToLower
            radItemazed.SelectedValue = item.Itemized.ToString.ToLower
            Dim sch As VelveRia.Classes.Data.School.School = VelveRia.Classes.Data.School.School.Get(schoolID)
            drpFees.SelectedValue = sch.FeesReceiptTempID
            drpOtherPmt.SelectedValue = sch.OtherPmtReceiptTempID
        Catch ex As Exception
            Alert.Show("Stored payment settings could not be loaded; the selections shown are defaults. " & ex.Message)
        End Try
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As New PaymentSettings
        item.SchoolID = (New GetUser).SchoolID
        ' An unselected radio list gives an empty string, and Boolean.Parse throws on it.
        item.AllowBackDate = Boolean.Parse(radAllowBackward.SelectedValue)
        item.AllowFutureDate = Boolean.Parse(radAllowFuture.SelectedValue)
        item.Itemized = Boolean.Parse(radItemazed.SelectedValue)
        ' Any exception from Update is treated as meaning there is no row yet, so Insert is tried
        ' instead.
        Try
            item.Update()
        Catch
            item.Insert()
        End Try
        saveRecieptTemplates()
        Alert.Show("Saved Successfully")

    End Sub
    ''' <summary>
    ''' The school record is read again so that only its two template IDs change before it is
    ''' written back.
    ''' </summary>
    Private Sub saveRecieptTemplates()
        Dim sch As VelveRia.Classes.Data.School.School = VelveRia.Classes.Data.School.School.Get((New GetUser).SchoolID)
        sch.FeesReceiptTempID = drpFees.SelectedValue
        sch.OtherPmtReceiptTempID = drpOtherPmt.SelectedValue
        sch.Update()
    End Sub
End Class

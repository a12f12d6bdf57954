' Loads this school's rules on back-dating and future-dating payments into two radio lists on
' first request, and saves the administrator's choices back. The school comes from the current
' user.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Public Class myAdministrator_Setups_PaymentSettings
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only on first load, so a postback keeps the user's selections instead of reloading
        ' stored values.
        If Not Page.IsPostBack = True Then
            fill()
        End If
    End Sub

    Private Sub fill()
        Dim SchoolID As String = New GetUser().SchoolID
        Try
            Dim st As PaymentSettings = PaymentSettings.Get(SchoolID)
            ' Boolean.ToString gives "True", lowercased to "true", so the radio item values must
            ' be lowercase.
            radAllowBackward.SelectedValue = st.AllowBackDate.ToString.ToLower
            radAllowFuture.SelectedValue = st.AllowFutureDate.ToString.ToLower
        Catch ex As Exception
            Alert.Show("Stored payment settings could not be loaded; the selections shown are defaults. " & ex.Message)
        End Try
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim st As New PaymentSettings
        st.SchoolID = New GetUser().SchoolID
        st.AllowBackDate = Boolean.Parse(radAllowBackward.SelectedValue)
        st.AllowFutureDate = Boolean.Parse(radAllowFuture.SelectedValue)
        Try
            ' Update is tried first, and any exception from it falls back to inserting a new
            ' record.
            st.Update()
        Catch ex As Exception
            st.Insert()
        End Try
        Alert.Show("Saved Successfully")
    End Sub
End Class

' Shows and stores one free-text block of bill information per school. The first load reads the
' current user's school record into txtName, and Save writes the box back for that school.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.UI
Imports VelveRia.Classes.Utilities

Public Class myFund_Setups_BillInfo
    Inherits Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected lblName As System.Web.UI.WebControls.Label
    Protected txtName As System.Web.UI.WebControls.TextBox
    Protected reqInfo As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skipping this on postback stops the stored value from replacing the user's edited text
        ' before btnSave_Click reads it.
        If Not IsPostBack Then
            fill()
        End If
    End Sub

    Private Sub fill()
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        Dim dt As Data.School.FundBillInfo
        Try
            ' Any exception is swallowed here, which leaves the box empty.
            dt = Data.School.FundBillInfo.Get(schoolID)
            txtName.Text = dt.Info

        Catch ex As Exception

        End Try

    End Sub

    
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        Dim dt As New Data.School.FundBillInfo
        dt.SchoolID = schoolID
        dt.Info = txtName.Text
        Try
            ' Insert runs only when Update throws, whatever the kind of exception.
            dt.Update()
        Catch ex As Exception
            dt.Insert()
        End Try

    End Sub
End Class

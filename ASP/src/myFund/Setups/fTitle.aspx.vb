' Edits the single fund title kept for each school, loading it on first view and saving it on
' click.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data

Partial Class myFund_Setups_fTitle
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            fill()
        End If
    End Sub
    Private Sub fill()
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID
        Try
            Dim n As School.FundTitle = School.FundTitle.Get(SchoolID)
            txtName.Text = n.Title
        Catch
            ' No record yet
        End Try
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID
        Dim n As New School.FundTitle
        n.SchoolID = SchoolID
        n.Title = txtName.Text
        ' Update runs first. Any exception from it is taken to mean there is no existing record,
        ' and Insert runs instead.
        Try
            n.Update()
        Catch
            n.Insert()
        End Try
    End Sub
End Class

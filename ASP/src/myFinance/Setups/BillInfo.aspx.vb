' Lets the current user's school view and edit one block of bill information text: it is loaded
' into txtName on first request and written back when Save is clicked.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School

Partial Class myFinance_Setups_BillInfo
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            fill()
        End If
    End Sub

    Private Sub fill()
        Dim schoolID = (New Utilities.GetUser).SchoolID
        ' If Get throws, the error is swallowed and txtName keeps its markup default.
        Try
            Dim info As BillInfo = BillInfo.Get(schoolID)
            txtName.Text = info.Info
        Catch

        End Try

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schoolID = (New Utilities.GetUser).SchoolID
        Dim info As New BillInfo
        info.SchoolID = schoolID
        info.Info = txtName.Text
        ' Update is tried first; if it throws, the text is inserted as a new record, so a school
        ' without one gets it created.
        Try
            info.Update()
        Catch
            info.Insert()
        End Try
      
    End Sub


End Class

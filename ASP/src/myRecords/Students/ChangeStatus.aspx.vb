' Changes a student's status. On first load both status lists are filled from the school's status
' setup, Find looks up the student and shows the name and latest status, and Submit inserts a new
' StudentStatuses row with the chosen status, dates and notes. Find is disabled once a student is
' found, so the ID typed before Find is the one Submit stores. After saving, the page reloads
' itself.
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes

Public Class myRecords_Students_ChangeStatus
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As Global.System.Web.UI.WebControls.HiddenField
    Protected lblError As Global.System.Web.UI.WebControls.Label
    Protected pnlError As Global.System.Web.UI.WebControls.Panel
    Protected lbTable As Global.System.Web.UI.WebControls.Label
    Protected lblinform As Global.System.Web.UI.WebControls.Label
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator2 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFind As Global.System.Web.UI.WebControls.Button
    Protected Label1 As Global.System.Web.UI.WebControls.Label
    Protected txtName As Global.System.Web.UI.WebControls.TextBox
    Protected lblBal As Global.System.Web.UI.WebControls.Label
    Protected dopCurrentStatus As Global.System.Web.UI.WebControls.DropDownList
    Protected lblAInfo As Global.System.Web.UI.WebControls.Label
    Protected lblDorm As Global.System.Web.UI.WebControls.Label
    Protected dopStatus As Global.System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator1 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected bdpEffectiveDate As Global.BasicFrame.WebControls.BasicDatePicker
    Protected RequiredFieldValidator3 As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected bdpExpiry As Global.BasicFrame.WebControls.BasicDatePicker
    Protected txtNotes As Global.System.Web.UI.WebControls.TextBox
    Protected btnSubmit As Global.System.Web.UI.WebControls.Button
    Protected pnlDisplay As Global.System.Web.UI.WebControls.Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lists are filled only on the first load; postbacks keep their items through view state,
        ' and rebinding would reset the selections.
        If Not IsPostBack Then
            loadCombo()
        End If
    End Sub

    Private Sub loadCombo()
        ' The same status list feeds both dropdowns and is limited to the signed-in user's school.
        Dim SqlSt As String = "select StatusID,StatusName from velveria.StudentStatusSetup where SchoolID = '" & New GetUser().SchoolID & "'"

        Dim u As New Utils
        u.PopulateCombos(dopCurrentStatus, SqlSt)
        u.PopulateCombos(dopStatus, SqlSt)
    End Sub

    Private Function getCurrentStatus() As String
        Dim d As New VelveRia.Classes.Utilities.Services.DataUtil
        ' Newest EffectiveFrom first, so the first row is the latest status. Single quotes in the
        ' ID are doubled, so ab'c becomes ab''c in the query.
        Dim strQuery As String = "select isnull(StatusID,'') as StatusID from velveria.StudentStatuses where studentid='" + txtStudentID.Text.Replace("'", "''") + "' order by EffectiveFrom desc "
        Dim val As Object = d.fetchSingleValue(strQuery)

        ' isnull turns a NULL StatusID into '', so a NULL and an empty status both return "".
        If Not String.IsNullOrEmpty(val.ToString()) Then
            Return val.ToString()

        End If
        Return ""

    End Function

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim s As Students
        Dim school As String = New GetUser().SchoolID
        Try
            ' Any exception from the lookup is treated as the student not being found.
            s = Students.Get(txtStudentID.Text, school)
            pnlDisplay.Visible = True
            btnFind.Enabled = False
            ' The name shows as Surname, FirstName OtherName; for example, parts A, B and C give
            ' "A, B C".
            txtName.Text = s.Surname & ", " & s.FirstName & " " & s.OtherName
            Try
                ' Setting a value that is not in the list throws, and the empty Catch leaves the
                ' dropdown's selection unchanged.
                dopCurrentStatus.SelectedValue = getCurrentStatus()
            Catch

            End Try
        Catch
            pnlError.Visible = True
            lblError.Text = "Student ID could not be found"

        End Try
    End Sub

    Protected Sub btnSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ss As New StudentStatuses
        Dim x As New GenerateID("SST", "", "StudentStatuses", "StdStatusID", 4, 10)
        ss.StdStatusID = x.getID(7, "velveria")
        ss.StatusID = dopStatus.SelectedValue
        ss.StudentID = txtStudentID.Text
        ' Adds the current time of day to the picked date, so several changes made on the same day
        ' still sort in entry order for getCurrentStatus.
        ss.EffectiveFrom = bdpEffectiveDate.SelectedDate.Add(DateTime.Now.TimeOfDay)
        Try
            ' Expiry is set only when a date was picked, and any error reading the picker is
            ' ignored, leaving Expiry unset.
            If Not String.IsNullOrEmpty(bdpExpiry.SelectedValue.ToString) Then
                ss.Expiry = bdpExpiry.SelectedDate

            End If
        Catch

        End Try

        ss.Notes = txtNotes.Text
        ss.TermID = New VelveRia.Classes.Utilities.school(New GetUser().SchoolID).getCurrentTerm()
        ss.Insert()
        Alert.Show("Saved Successfully")
        ' The REFRESH header reloads ChangeStatus.aspx after one second, which clears the form
        ' once the alert has shown.
        Response.AddHeader("REFRESH", "1, url='ChangeStatus.aspx'")
    End Sub
End Class

' Looks up a student of the signed-in user's school, shows their name, carried-forward balance and
' latest class, and saves a new balance-forward amount. find fills the name, balance and class
' boxes, and btnSave_Click reads them back into a reloaded or new record before updating or
' inserting it. Opening the page with StudentID in the query string runs the lookup at once and
' locks the ID box.
Imports System.Web.UI.WebControls

Partial Public Class myFinance_Students_BalFwd
    Inherits VelveRia.Classes.Utilities.BasePage

#Region "Controls"
    Protected hdnID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected lbTable As Label
    Protected lblinform As Label
    Protected txtStudentID As TextBox
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected btnFind As Button
    Protected txtName As TextBox
    Protected lblBal As Label
    Protected txtBalance As TextBox
    Protected RangeValidator1 As RangeValidator
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected Label2 As Label
    Protected dopClass As DropDownList
    Protected RequiredFieldValidator1 As RequiredFieldValidator
    Protected btnSave As Button
    Protected pnlDisplay As Panel
#End Region

#Region "Methods"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim id As String = Request.QueryString("StudentID")
            If Not String.IsNullOrEmpty(id) Then
                txtStudentID.Text = id
                txtStudentID.ReadOnly = True
                ' With an ID given, the lookup runs without the Find button and the ID cannot be
                ' changed.
                find()
            Else : txtStudentID.Focus()
            End If
        End If
    End Sub

    Private Sub clear()
        txtName.Text = ""
        txtBalance.Text = ""
        pnlError.Visible = False
        lblBal.Text = "Current Balance"
    End Sub

    Private Sub find()
        clear()
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        Try
            Dim s As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, schoolID)
            pnlDisplay.Visible = True
            txtName.Text = s.Surname & ", " & s.FirstName & " " & s.OtherName

            ' Any failure to load a balance-forward record shows a balance of 0 rather than the
            ' not-found error.
            Try
                Dim b As VelveRia.Classes.Data.School.BalanceForward = VelveRia.Classes.Data.School.BalanceForward.Get(txtStudentID.Text, schoolID)
                txtBalance.Text = b.Amount.ToString
            Catch
                txtBalance.Text = "0"
            End Try
            txtBalance.Focus()
            loadCombo(s.StudentID)
        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try
    End Sub

    Private Sub loadCombo(studentID As String)
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID

        Dim strSQL As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & schoolID & "'"
        Dim utils As New VelveRia.Classes.Utilities.Utils
        utils.PopulateCombos(dopClass, strSQL)
        ' Top 1 with DateAssigned descending picks the class the student was most recently
        ' assigned to.
        strSQL = "Select Top 1 ClassID from velveria.StudentClasses Where SchoolID = '" + schoolID + "' And StudentID = '" + Replace(studentID, "'", "''") + "' Order By DateAssigned Desc"
        Dim db As New VelveRia.Classes.Utilities.Services.DataUtil
        Dim scl As Object = db.fetchSingleValue(strSQL)
        ' If no class row comes back, or its ID is not in the dropdown, the exception is ignored
        ' and the dropdown keeps its default selection.
        Try
            dopClass.SelectedValue = scl.ToString
        Catch
        End Try
    End Sub
#End Region

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        find()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        Dim ent As New VelveRia.Classes.Data.School.BalanceForward
        ' A record that cannot be loaded leaves the empty entity created above, which Insert below
        ' then uses.
        Try
            ent = VelveRia.Classes.Data.School.BalanceForward.Get(txtStudentID.Text, schoolID)
        Catch
        End Try
        ent.SchoolID = schoolID
        ent.StudentID = txtStudentID.Text
        ent.Amount = Convert.ToDouble(txtBalance.Text)
        ' Only a positive amount sets Credit False: 250 gives False, while 0 or -100 give True.
        If ent.Amount > 0 Then
            ent.Credit = False
        Else
            ent.Credit = True
        End If
        ent.ClassID = dopClass.SelectedValue
        ent.TermID = New VelveRia.Classes.Utilities.school(schoolID).getCurrentTerm
        ' Update is tried first, and Insert runs if it throws for any reason.
        Try
            ent.Update()
        Catch
            ent.Insert()
        End Try
        VelveRia.Classes.Utilities.Alert.Show("Balance Set Successfully")
        ' After one second the browser reloads the page without a StudentID, so it returns to an
        ' empty, editable search.
        Response.AddHeader("REFRESH", "1, url='BalFwd.aspx'")
    End Sub
End Class

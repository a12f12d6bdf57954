' Lets a user view and set a student's balance brought forward. On first load, a StudentID in the
' query string fills and locks the ID box, then runs find; otherwise the Find button runs it. find
' clears the form, shows the student's name and any saved balance, and loadCombo fills and
' preselects the class list. Save writes the amount, a Credit flag, the selected class and the
' school's current term, then reloads the page.
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports BasicFrame.WebControls

Partial Public Class myFund_Students_BalFwd
    Inherits VelveRia.Classes.Utilities.BasePage


    ''' <summary>
    ''' Only the first request reads the query string, so a later Find or Save postback keeps
    ''' whatever is in the ID box.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim studID As String = Request.QueryString("StudentID")
            If Not String.IsNullOrEmpty(studID) Then
                txtStudentID.Text = studID
                txtStudentID.ReadOnly = True
                find()
            Else
                txtStudentID.Focus()
            End If

        End If
    End Sub

    Private Sub clear()
        txtName.Text = ""
        txtBalance.Text = ""
        pnlError.Visible = False
        lblBal.Text = "Current Balance"
    End Sub
    ''' <summary>
    ''' Any exception in the outer block, including one from loadCombo, shows "StudentID could not
    ''' be found" and leaves the rest of the form empty.
    ''' </summary>
    Private Sub find()
        clear()

        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        Dim student As Students

        Try
            student = Students.Get(txtStudentID.Text, schoolID)
            pnlDisplay.Visible = True

            Me.txtName.Text = student.Surname & ", " & student.FirstName & " " & student.OtherName

            ' A failed balance lookup shows 0 instead of an error, so a student with no saved
            ' record can still be given one.
            Try
                Dim bal As FundBalForward = FundBalForward.Get(txtStudentID.Text, schoolID)
                txtBalance.Text = bal.Amount.ToString()
            Catch
                Me.txtBalance.Text = "0"
            End Try

            txtBalance.Focus()
            loadCombo(student.StudentID)


        Catch ex As Exception
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Lists every class of the user's school, then preselects the class from the student's most
    ''' recent StudentClasses row by DateAssigned. If there is no such row, objValue is Nothing and
    ''' ToString throws; the empty catch then keeps the list's default selection.
    ''' </summary>
    Private Sub loadCombo(ByVal studentID As String)
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        Dim strSQL As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & Replace(schoolID, "'", "''") & "'"
        Dim objUtils As New Utils
        objUtils.PopulateCombos(dopClass, strSQL)

        Dim strSqlCombo As String = "Select Top 1 ClassID from velveria.StudentClasses Where SchoolID = '" & Replace(schoolID, "'", "''") & "' And StudentID = '" & Replace(studentID, "'", "''") & "' Order By DateAssigned Desc"
        Dim objData As New Services.DataUtil()
        Dim objValue As Object = objData.fetchSingleValue(strSqlCombo)
        Try
            dopClass.SelectedValue = objValue.ToString
        Catch

        End Try


    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        find()
    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim schoolID As String = New VelveRia.Classes.Utilities.GetUser().SchoolID
        Dim balFwd As New FundBalForward

        ' If no record exists, the new empty FundBalForward made above is filled instead.
        Try
            balFwd = FundBalForward.Get(txtStudentID.Text, schoolID)
        Catch

        End Try
        balFwd.SchoolID = schoolID
        balFwd.StudentID = txtStudentID.Text
        balFwd.Amount = Convert.ToDouble(txtBalance.Text)
        Dim t As Nullable(Of Double) = balFwd.Amount
        ' Credit is False only for positive amounts: 150 gives False, while 0 and -20 give True.
        If t > 0 Then
            balFwd.Credit = False
        Else
            balFwd.Credit = True
        End If
        balFwd.ClassID = dopClass.SelectedValue
        balFwd.TermID = (New VelveRia.Classes.Utilities.school(schoolID)).getCurrentTerm()

        ' Update is tried first, and any exception from it falls back to Insert.
        Try
            balFwd.Update()
        Catch
            balFwd.Insert()
        End Try

        Alert.Show("Balance Set Successfully")

        ' Reloads BalFwd.aspx after one second without a query string, so the ID box comes back
        ' empty and editable.
        Response.AddHeader("REFRESH", "1, url='BalFwd.aspx'")
    End Sub

End Class

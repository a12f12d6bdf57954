' Looks up a student's balance for the cashier, either from a StudentID in the query string on
' first load or when the find button is clicked. find tries three sources in order: the
' myfinance.CurrentBalance table, then the balance brought forward from StudentFees, then the
' student record plus the total of all fee payments. clear runs at the start of every lookup so
' that text and error state from a previous search do not carry over. The label above the balance
' box changes to show which source the figure came from.
Imports VelveRia.Classes.Utilities.Services
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.School

Partial Class myCashier_CheckBalance
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            Dim StudentID = Request.QueryString("StudentID")
            If Not String.IsNullOrEmpty(StudentID) Then
                txtStudentID.Text = StudentID
                ' The ID arrived through the link, so the box is locked to keep the displayed
                ' result tied to that student.
                txtStudentID.ReadOnly = True
                find()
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
        Dim util As New DataUtil
        ' Single quotes are doubled so an ID such as O'Neil stays inside the SQL string literal.
        Dim query = "Select StudentID,StudentName,CurrentBalance,TermFees from  myfinance.CurrentBalance where StudentID='" & txtStudentID.Text.Replace("'", "''") & "'"
        Dim dt = util.fetchData(query, True)
        If dt.Rows.Count > 0 Then
            pnlDisplay.Visible = True
            txtName.Text = dt.Rows(0)("StudentName").ToString
            txtBalance.Text = dt.Rows(0)("CurrentBalance").ToString
            ' A term fee of 0 is treated as fees not yet set, and only then is the error panel
            ' shown.
            If Double.Parse(dt.Rows(0)("TermFees").ToString) = 0 Then
                pnlError.Visible = True
            End If
            lblError.Text = "Fees for current term has not been set!"
        Else
            Dim str As New StudentFees
            Dim t As DataTable = str.getBalBForward(txtStudentID.Text)
            If t.Rows.Count > 0 Then
                pnlDisplay.Visible = True
                txtName.Text = t.Rows(0)("StudentName").ToString
                txtBalance.Text = t.Rows(0)("Amount").ToString
                pnlError.Visible = True
                lblError.Text = "This student is not a current student!"
                lblBal.Text = "Balance brought forward"
            Else
                ' Any failure in this branch, including Students.Get not finding the ID, ends in
                ' the not-found message.
                Try
                    Dim schoolID = (New GetUser).SchoolID
                    Dim student = Students.Get(txtStudentID.Text, schoolID)
                    pnlDisplay.Visible = True
                    txtName.Text = student.Surname & ", " & student.FirstName & " " & student.OtherName
                    ' isnull makes the sum 0 when the student has no payments, so the row read
                    ' below always exists.
                    Dim sq As String = "select isnull(sum(Amount),0) as Amount from myfinance.FeesPayment where studentid='" & txtStudentID.Text.Replace("'", "''") & "'"
                    Dim util2 As New DataUtil
                    Dim dt2 As DataTable = util2.fetchData(sq, True)
                    txtBalance.Text = dt2.Rows(0)(0).ToString
                    lblBal.Text = "Total payments"
                    pnlError.Visible = True
                    lblError.Text = "This student is not a current student!"
                Catch ex As Exception
                    pnlError.Visible = True
                    lblError.Text = "StudentID could not be found"
                End Try
            End If
        End If
    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        find()
    End Sub
End Class

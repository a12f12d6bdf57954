' Looks up a student's balance from a typed-in or query-supplied Student ID. find() tries three
' sources in turn: the myfinance.CurrentBalance row, then the balance brought forward from
' getBalBForward, then the student record with the sum of myfinance.FeesPayment. Page_Load calls
' it once on first load when a StudentID query value is present, and btnFind_Click calls it on
' every click. clear() resets the shared result controls before each attempt.
Imports VelveRia.Classes

Partial Public Class myFinance_Students_CheckBalance
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            Dim sID As String = Request.QueryString("StudentID")
            If Not String.IsNullOrEmpty(sID) Then
                txtStudentID.Text = sID
                ' Read-only keeps the query-supplied ID, so a later Details click looks up the
                ' same student.
                txtStudentID.ReadOnly = True
                find()
            End If
        End If
    End Sub
    ''' <summary>
    ''' pnlDisplay is left as it is, so once a lookup shows it, it stays visible during later
    ''' lookups.
    ''' </summary>
    Private Sub clear()
        txtName.Text = ""
        txtBalance.Text = ""
        pnlError.Visible = False
        lblBal.Text = "Current Balance"
    End Sub
    Private Sub find()
        clear()
        Dim dt As DataTable
        Dim du As New Utilities.Services.DataUtil
        ' Single quotes are doubled before the ID goes into the SQL literal, so AB'1 is sent as
        ' 'AB''1'.
        Dim str As String = "Select StudentID,StudentName,CurrentBalance,TermFees from  myfinance.CurrentBalance where StudentID='" & txtStudentID.Text.Replace("'", "''") & "'"
        dt = du.fetchData(str, True)
        ' Only the first row is used if several match.
        If dt.Rows.Count > 0 Then
            'check if fees has been set yet

            pnlDisplay.Visible = True
            txtName.Text = dt.Rows(0)("StudentName").ToString
            txtBalance.Text = dt.Rows(0)("CurrentBalance").ToString
            ' A DBNull TermFees becomes an empty string and Double.Parse throws; this branch has
            ' no Try around it.
            If Double.Parse(dt.Rows(0)("TermFees").ToString) = 0 Then
                pnlError.Visible = True
            End If
            ' The text is always set but appears only when the line above made pnlError visible,
            ' that is, when TermFees is 0.
            lblError.Text = "Fees for current term has not been set!"
        Else
            'check if balance was brought forward
            Dim sf As New Utilities.StudentFees
            ' Reached only when there is no current-balance row; this source's Amount column is
            ' shown in place of CurrentBalance.
            Dim tmp As DataTable = sf.getBalBForward(txtStudentID.Text)
            If tmp.Rows.Count > 0 Then
                pnlDisplay.Visible = True
                txtName.Text = tmp.Rows(0)("StudentName").ToString
                txtBalance.Text = tmp.Rows(0)("Amount").ToString
                pnlError.Visible = True
                lblError.Text = "This student is not a current student!"
                lblBal.Text = "Balance brought forward"

            Else
                'check if any fees has been payed
                Try
                    ' Any exception in this block, from the student load or the payment query, is
                    ' handled by the Catch below.
                    Dim schoolID As String = (New Utilities.GetUser).SchoolID
                    Dim tmpStd As Data.School.Students = Data.School.Students.Get(txtStudentID.Text, schoolID)
                    pnlDisplay.Visible = True
                    txtName.Text = tmpStd.Surname & ", " & tmpStd.FirstName & " " & tmpStd.OtherName
                    ' isnull(sum(...),0) gives 0 rather than NULL when there are no payments, and
                    ' an aggregate with no GROUP BY always returns one row, so Rows(0) exists.
                    Dim str1 As String = "select isnull(sum(Amount),0) as Amount from myfinance.FeesPayment where studentid='" & txtStudentID.Text.Replace("'", "''") & "'"
                    Dim du1 As New Utilities.Services.DataUtil
                    Dim dt1 As DataTable = du1.fetchData(str1, True)
                    txtBalance.Text = dt1.Rows(0).Item(0).ToString
                    lblBal.Text = "Total payments"
                    pnlError.Visible = True
                    lblError.Text = "This student is not a current student!"
                Catch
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

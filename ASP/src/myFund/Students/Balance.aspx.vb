' Looks up a student's fund balance and shows it with a label saying which figure it is. Page_Load
' runs the lookup at once when a StudentID arrives in the query string, and btnFind_Click runs it
' on demand. find tries three sources in turn and stops at the first that applies: the
' CurrentFundBalance row, then the balance brought forward, then the total of the student's fund
' payments. Each lookup starts with clear(), so text and errors from an earlier search do not
' carry over.
Imports VelveRia.Classes
Imports System.Data
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports System.Data.SqlClient
Imports VelveRia.Classes.Utilities.Services

Public Class myFund_Students_Balance
    Inherits Utilities.BasePage

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lblError As System.Web.UI.WebControls.Label
    Protected pnlError As System.Web.UI.WebControls.Panel
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected txtStudentID As System.Web.UI.WebControls.TextBox
    Protected RequiredFieldValidator2 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnFind As System.Web.UI.WebControls.Button
    Protected txtName As System.Web.UI.WebControls.TextBox
    Protected lblBal As System.Web.UI.WebControls.Label
    Protected txtBalance As System.Web.UI.WebControls.TextBox
    Protected pnlDisplay As System.Web.UI.WebControls.Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack Then

        Else
            Dim regno As String = Request.QueryString("StudentID")
            ' Without a StudentID, the page waits for the user to enter one and click Find.
            If String.IsNullOrEmpty(regno) Then
                Exit Sub
            Else

                txtStudentID.Text = regno
                txtStudentID.ReadOnly = True
                find()
            End If
        End If
    End Sub
    ''' <summary>
    ''' pnlDisplay is not hidden here, so it stays as the last successful lookup left it.
    ''' </summary>
    Private Sub clear()
        txtName.Text = ""
        txtBalance.Text = ""
        pnlError.Visible = False
        lblBal.Text = "Current Balance"

    End Sub
    Private Sub find()
        clear()
        Dim db As New DataUtil
        Dim sql As String = "Select StudentID,StudentName,CurrentBalance,TermFees "
        sql += "from  myfinance.CurrentFundBalance where StudentID='" & txtStudentID.Text.Replace("'", "''") & "'"
        Dim dt As DataTable = db.fetchData(sql, True)
        If dt.Rows.Count > 0 Then
            pnlDisplay.Visible = True
            txtName.Text = dt.Rows(0)("StudentName").ToString
            txtBalance.Text = dt.Rows(0)("CurrentBalance").ToString
            ' Double.Parse needs TermFees to hold a number. The message is set every time, but it
            ' shows only when TermFees is 0, because otherwise the panel stays hidden.
            Dim TermFees As Double = Double.Parse(dt.Rows(0)("TermFees").ToString)
            If TermFees = 0 Then
                pnlError.Visible = True
            End If
            lblError.Text = "Fund Amount for current term has not been set!"
            Exit Sub
        ElseIf dt.Rows.Count <= 0 Then
            Dim obj As New StudentFees
            Dim Dt1 As DataTable = obj.getFundBalBForward(txtStudentID.Text)
            If Dt1.Rows.Count > 0 Then
                pnlDisplay.Visible = True
                txtBalance.Text = Dt1.Rows(0)("Amount").ToString
                pnlError.Visible = True
                lblError.Text = "This student is not a current student!"
                lblBal.Text = "Balance brought forward"
                Exit Sub
            End If
        End If
        ' This is the last fallback. A known student with neither record gets the sum of their
        ' fund payments, and any failure, including an unknown ID, is reported as not found.
        Try
            Dim sid As String = New GetUser().SchoolID
            Dim st As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, sid)
            pnlDisplay.Visible = True
            txtName.Text = st.Surname & ", " & st.FirstName & " " & st.OtherName
            ' isnull makes the sum 0 when there are no payments, so row 0 always exists.
            Dim sql1 As String = "select isnull(sum(Amount),0) as Amount from myfinance.FundPayment where studentid='" & txtStudentID.Text.Replace("'", "''") & "'"
            Dim Db1 As New DataUtil
            Dim dt1 As DataTable = Db1.fetchData(sql1, True)
            txtBalance.Text = dt1.Rows(0)(0).ToString
            lblBal.Text = "Total payments"
            pnlError.Visible = True
            lblError.Text = "This student is not a current student!"

        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try

    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        find()
    End Sub

End Class

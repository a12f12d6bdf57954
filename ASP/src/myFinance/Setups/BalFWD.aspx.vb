' Generates students' balances brought forward. On first load it warns when any balance-forward
' records already exist for the user's school in its current term. The generate link saves
' itemized balances first. It then copies each row of myfinance.CurrentBalance into a
' balance-forward record, updating it or inserting it, and finally sends the browser back to
' Default.aspx.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class myFinance_Setups_BalFWD
    Inherits Utilities.BasePage

    Protected ScriptManager1 As ScriptManager
    Protected lblError As Label
    Protected pnlError As Panel
    Protected lbTable As Label
    Protected lblinform As Label
    Protected lbtnGenBFwd As LinkButton

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' This object acts as the search filter: the user's school plus that school's current
            ' term.
            Dim bfwd As New School.BalanceForward
            bfwd.SchoolID = (New Utilities.GetUser).SchoolID
            bfwd.TermID = (New Utilities.school(New Utilities.GetUser().SchoolID)).getCurrentTerm()
            Dim bfwds() As School.BalanceForward = School.BalanceForward.Search(bfwd)

            If bfwds.Length > 0 Then
                pnlError.Visible = True
                lblError.Text = "Balance B/FWD has been set for some students for this current term"
            End If

        End If
    End Sub

    Protected Sub lbtnGenBFwd_Click(sender As Object, e As EventArgs)
        'Save the itemized balances brought forward
        Call New Utilities.StudentFees().saveItemizedBalBFWD()

        Dim SqlSelect As String = "select * from myfinance.CurrentBalance"

        Dim conn As New Utilities.Services.DataUtil
        Dim dt As DataTable = conn.fetchData(SqlSelect, True)

        ' One object is reused for every row, and each field below is reassigned per row.
        Dim b As New School.BalanceForward

        For i As Integer = 0 To dt.Rows.Count - 1
            b.SchoolID = dt.Rows(i)("SchoolID").ToString
            b.StudentID = dt.Rows(i)("StudentID").ToString
            b.Amount = Double.Parse(dt.Rows(i)("CurrentBalance").ToString)

            ' Only a positive balance is a debit; zero or negative, e.g. -150, is stored with
            ' Credit True.
            If b.Amount > 0 Then
                b.Credit = False
            Else
                b.Credit = True
            End If

            b.ClassID = dt.Rows(i)("ClassID").ToString
            b.TermID = dt.Rows(i)("TermID").ToString

            ' Any exception from Update, not only a missing record, leads to Insert.
            Try
                b.Update()
            Catch
                b.Insert()
            End Try
        Next

        Utilities.Alert.Show("Balance B/Fwd generated!")
        ' A zero-second refresh redirects right after the alert.
        Response.AddHeader("REFRESH", "0, url='Default.aspx'")
    End Sub
End Class

' Looks up a student's balance for the current term by student ID and shows it with their payment
' history. The find button runs find, which clears the display and reads the student's row from
' the CurrentBalance view. It then redirects to the balance-check page, fills the balance fields
' and the payment grid, or shows an error panel. fillgrd binds the payments and is called again by
' grid paging after the new page index is set.
Imports VelveRia.Classes.Data
Imports System.Data
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.Services
Imports System.Web.UI.WebControls

Partial Class myFinance_Students_BalanceDetails
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then

            txtStudentID.Focus()

        End If
    End Sub

    Private Sub clear()
        txtName.Text = ""

        pnlDisplay.Visible = False

    End Sub

    Private Sub fillgrd()

        Dim dta As DataTable = New StudentFees().getStudentPayments(txtStudentID.Text)
        If dta.Rows.Count > 0 Then

            grd.DataSource = dta
            grd.DataBind()

        Else

            ' With no payments, a blank row is bound so the grid still renders its columns, and
            ' its cells are then merged into one message cell; with 5 columns, one cell gets
            ' ColumnSpan 5.
            dta.Rows.Add(dta.NewRow())
            grd.DataSource = dta
            grd.DataBind()
            ' The column count has to be read before Cells.Clear, because it is zero afterwards.
            Dim columncount As Integer = grd.Rows(0).Cells.Count

            grd.Rows(0).Cells.Clear()
            grd.Rows(0).Cells.Add(New TableCell())
            grd.Rows(0).Cells(0).ColumnSpan = columncount

            grd.Rows(0).Cells(0).Text = "No payments made so far..."

        End If

    End Sub


    Private Sub find()
        Try
            clear()
            pnlError.Visible = False

            Dim stdID As String = txtStudentID.Text.Trim()

            Dim _dta As New DataUtil()
            stdPic.StudentID = stdID

            ' Single quotes are doubled so an ID such as O'Neil stays inside the SQL literal.
            Dim Sql As String = "Select * from  myfinance.CurrentBalance where StudentID='" & stdID.Replace("'", "''") & "'"
            Dim dt1 As DataTable = _dta.fetchData(Sql, True)
            If dt1.Rows.Count > 0 Then

                ' Only the first returned row is used; zero term fees sends the user to the check
                ' page with the ID instead.
                If Double.Parse(dt1.Rows(0)("TermFees").ToString()) = 0 Then

                    Response.Redirect("CheckBalance.aspx?StudentID=" & stdID)

                Else


                    pnlDisplay.Visible = True

                    txtName.Text = dt1.Rows(0)("StudentName").ToString()
                    txtClass.Text = dt1.Rows(0)("ClassName").ToString()
                    txtBBF.Text = dt1.Rows(0)("BalBF").ToString()
                    txtTermFees.Text = dt1.Rows(0)("TermFeesLessSch").ToString()
                    txtTotTermFees.Text = dt1.Rows(0)("TotalTermFees").ToString()
                    txtFeesPaid.Text = dt1.Rows(0)("TotalPmmts").ToString()
                    txtCurrentBal.Text = dt1.Rows(0)("CurrentBalance").ToString()

                    ' Term and year come from a separate current-term lookup and keep their old
                    ' text if that returns no rows.
                    Dim dt As DataTable = New VelveRia.Classes.Utilities.StudentFees().getCurrentTerm()
                    If dt.Rows.Count > 0 Then
                        txtTerm.Text = dt.Rows(0)("TermName").ToString()
                        txtAccyear.Text = dt.Rows(0)("AcademicYear").ToString()
                    End If

                    fillgrd()

                End If

            Else

                Try
                    'Check if student exists in potential students list

                    Dim SchoolID As String = New GetUser().SchoolID
                    ' The result is ignored, so the call only serves as an existence check: a
                    ' throw reaches the inner Catch, which reports the ID as not found.
                    VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, SchoolID)

                    pnlError.Visible = True
                    lblError.Text = "This is a new student who is not current. Please set him/her to current"

                    ' The student exists but is not current, so the page refreshes to the check
                    ' page after 5 seconds.
                    Response.AddHeader("REFRESH", "5, url='CheckBalance.aspx?StudentID=" & txtStudentID.Text & "'")

                Catch ex1 As System.Exception
                    pnlError.Visible = True
                    lblError.Text = "StudentID could not be found"
                End Try

            End If

        Catch ex As System.Exception
            pnlError.Visible = True
            lblError.Text = "An unexpectd error has occured! <br> Please contact Administrator"
        End Try
    End Sub

    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        find()
    End Sub


    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' The index is set before rebinding so the grid shows the requested page.
        grd.PageIndex = e.NewPageIndex
        fillgrd()
        grd.DataBind()
    End Sub


End Class

' Looks up one student's fee position by the ID typed into the page and shows it. find reads the
' student's row from myfinance.CurrentBalance and copies its amounts into the read-only boxes. It
' then adds the current term from StudentFees and calls fillgrd for the payment history. A student
' with no balance row, or with zero term fees, is sent to CheckBalance.aspx instead. Paging the
' grid calls fillgrd again, which reads the ID still in the text box.
Imports System.Data
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities.Services

Public Class myCashier_BalanceDetails
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected lbTable As Label
    Protected lblinform As Label
    Protected txtStudentID As TextBox
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected btnFind As Button
    Protected lblPSchInfo As Label
    Protected txtName As TextBox
    Protected imgPicture As System.Web.UI.WebControls.Image
    Protected txtClass As TextBox
    Protected txtTerm As TextBox
    Protected txtAccyear As TextBox
    Protected Label1 As Label
    Protected txtBBF As TextBox
    Protected grd As GridView
    Protected txtTermFees As TextBox
    Protected txtTotTermFees As TextBox
    Protected txtFeesPaid As TextBox
    Protected txtCurrentBal As TextBox
    Protected pnlDisplay As Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Runs at the start of each lookup so that a failed search does not leave the previous
    ''' student's details on screen.
    ''' </summary>
    Private Sub clear()
        txtName.Text = ""
        pnlDisplay.Visible = False
    End Sub
    Private Sub fillgrd()

        ' Payments are fetched for whatever ID is in the text box at bind time, so paging
        ' postbacks depend on that box keeping its value.
        Dim dt As DataTable = New StudentFees().getStudentPayments(txtStudentID.Text)
        If dt.Rows.Count > 0 Then
            grd.DataSource = dt
            grd.DataBind()
        Else 'a trick to display headings even if nodata is found
            Dim colCount As Integer
            dt.Rows.Add(dt.NewRow()) ' this adds an empty new row
            grd.DataSource = dt
            grd.DataBind()

            'Get column count and then clear all cells then add a new cell with the colspan of the column count value 
            colCount = grd.Rows(0).Cells.Count
            grd.Rows(0).Cells.Clear()
            grd.Rows(0).Cells.Add(New TableCell())
            ' One cell spanning every column lets the message run across the full row width.
            grd.Rows(0).Cells(0).ColumnSpan = colCount
            grd.Rows(0).Cells(0).Text = "No payments made so far..."
        End If
    End Sub
    ''' <summary>
    ''' Outcomes: a balance row with nonzero fees fills the display; a balance row with zero fees
    ''' redirects; no balance row but a known student shows a notice and refreshes to CheckBalance;
    ''' no balance row and an unknown student shows "not found"; anything else shows the generic
    ''' error.
    ''' </summary>
    Private Sub find()
        Try
            clear()
            pnlError.Visible = False
            'First get live records from myfinance.CurrentBalance
            Dim ds As New DataUtil()
            ' Doubling single quotes keeps the typed ID inside the quoted SQL literal.
            Dim sql As String = "Select * from  myfinance.CurrentBalance where StudentID='" + txtStudentID.Text.Replace("'", "''") + "'"
            Dim dt As DataTable = ds.fetchData(sql, True)
            If dt.Rows.Count > 0 Then
                Dim tf As Double = Double.Parse(dt.Rows(0)("TermFees").ToString())
                ' Zero term fees mean no fees are set for this term yet, so the balance page is
                ' skipped and CheckBalance.aspx takes over.
                If tf = 0.0 Then
                    Response.Redirect("CheckBalance.aspx?StudentID=" + txtStudentID.Text)
                Else
                    pnlDisplay.Visible = True
                    txtName.Text = dt.Rows(0)("StudentName").ToString()

                    txtClass.Text = dt.Rows(0)("ClassName").ToString()
                    txtBBF.Text = dt.Rows(0)("BalBF").ToString()
                    txtTermFees.Text = dt.Rows(0)("TermFeesLessSch").ToString()
                    txtTotTermFees.Text = dt.Rows(0)("TotalTermFees").ToString()
                    txtFeesPaid.Text = dt.Rows(0)("TotalPmmts").ToString()
                    txtCurrentBal.Text = dt.Rows(0)("CurrentBalance").ToString()
                    Dim t As DataTable = New StudentFees().getCurrentTerm
                    If t.Rows.Count > 0 Then
                        txtTerm.Text = t.Rows(0)("TermName").ToString()
                        txtAccyear.Text = t.Rows(0)("AcademicYear").ToString()
                    End If


                    fillgrd()
                End If

            Else
                Try
                    Dim schid As String = New GetUser().SchoolID
                    ' The result is not used; the lookup serves only as an existence check,
                    ' because a throw here sends control to the "could not be found" branch.
                    Dim sch As Students = Students.Get(txtStudentID.Text, schid)
                    pnlError.Visible = True
                    lblError.Text = "This is a new student who is not current. Please set him/her to current"

                    ' Tells the browser to load CheckBalance.aspx for this student after 5
                    ' seconds, so the notice stays visible that long.
                    Response.AddHeader("REFRESH", "5, url='CheckBalance.aspx?StudentID=" + txtStudentID.Text + "'")
                Catch

                    pnlError.Visible = True
                    lblError.Text = "StudentID could not be found"

                End Try


            End If
            ' Reached on every path that does not throw, so the picture request is made even when
            ' the student is not found.
            imgPicture.ImageUrl = "showPic.aspx?ID=" & txtStudentID.Text

        Catch

            pnlError.Visible = True
            lblError.Text = "An unexpectd error has occured! <br> Please contact Administrator"

        End Try

    End Sub


    Protected Sub btnFind_Click(sender As Object, e As EventArgs)
        Find()
    End Sub

    Protected Sub grd_PageIndexChanging(sender As Object, e As GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        fillgrd()
        grd.DataBind()
    End Sub
End Class

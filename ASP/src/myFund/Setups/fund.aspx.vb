' Fund setup page. On first load it fills the school-year list for the current user's school.
' Choosing a year reloads that year's terms and the grid of the term's funds, and choosing a term
' refreshes only the grid. Save sends the user to fundSetup.aspx for the selected term, and
' deleting a row removes it through FundManager and rebinds. fillTermFund is the only place the
' grid is bound, so every path that changes data ends there.
Imports System.Data
Imports System.Data.SqlClient
Imports BasicFrame.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Enumerations

Public Class myFund_Setups_fund
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnID As System.Web.UI.WebControls.HiddenField
    Protected lbTable As System.Web.UI.WebControls.Label
    Protected lblinform As System.Web.UI.WebControls.Label
    Protected lbTitle As System.Web.UI.WebControls.Label
    Protected dopSchYear As System.Web.UI.WebControls.DropDownList
    Protected reqAcYear As System.Web.UI.WebControls.RequiredFieldValidator
    Protected lblProg As System.Web.UI.WebControls.Label
    Protected dopTerm As System.Web.UI.WebControls.DropDownList
    Protected reqTerm As System.Web.UI.WebControls.RequiredFieldValidator
    Protected btnSave As System.Web.UI.WebControls.Button
    Protected grd As System.Web.UI.WebControls.GridView


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Runs only on the first request, so a postback does not repopulate the list and reset the
        ' user's choice.
        If Not IsPostBack Then
            Call Me.loadSchoolYear()
        End If
    End Sub


    Private Sub loadSchoolYear()
        Dim strSQL As String = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" & _
        (New GetUser).SchoolID & "'"
        Call (New Utils).PopulateCombos(Me.dopSchYear, strSQL)
    End Sub

    Private Sub loadTerms()
        Dim sql As String
        ' Cleared first so the previous year's terms do not stay alongside the new ones.
        Me.dopTerm.Items.Clear()
        ' Doubling single quotes keeps a value containing ' inside the SQL string literal.
        sql = "select TermID,TermName from velveria.Term where YearID='" & Me.dopSchYear.SelectedValue.Replace("'", "''") & "'"
        Call (New Utils).PopulateCombos(Me.dopTerm, sql)
        Me.fillTermFund() ' load the term's funds if any
    End Sub

    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call Me.loadTerms()
    End Sub

    Protected Sub dopTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call Me.fillTermFund()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With no term selected, the query string ends as TermID= with an empty value.
        Response.Redirect("fundSetup.aspx?TermID=" + dopTerm.SelectedValue.Trim())
    End Sub

    Private Sub fillTermFund()
        Dim fundmanager As New VelveRia.Classes.Logic.Fund.FundManager()
        Dim dtFunds As DataTable = fundmanager.getTermFund(dopTerm.SelectedValue.Trim())

        grd.EmptyDataText = "No Record found"
        grd.DataSource = dtFunds
        grd.DataBind()
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' Values(0) is the first key name configured on the grid, read for the clicked row through
        ' e.RowIndex.
        Dim FundTypeID As String = Me.grd.DataKeys(e.RowIndex).Values(0).ToString()
        VelveRia.Classes.Logic.Fund.FundManager.DeleteFees(FundTypeID)
        ' Rebinds so the deleted row disappears from the grid.
        Call Me.fillTermFund()
    End Sub

End Class

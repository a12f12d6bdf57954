' Lists the fee setups for a school term, optionally narrowed to one class, and lets the user
' delete entries or go on to SetFees.aspx. The dropdowns cascade: choosing a school year fills the
' terms, choosing a term lists all of that term's fees, and choosing a class narrows the list.
' Each rebind after a delete or a page change reads the current term and class selections. When
' the page is opened with billing query parameters, it also shows the genBill report.
Imports System.Data
Imports System.Data.SqlClient
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data.HR

Partial Class myFinance_Setups_Fees
    Inherits BasePage

    ''' <summary>
    ''' On first load only, the year and class lists are filled; if all billing parameters are
    ''' present, the values saved in the hidden fields go to genBill as three name=value strings.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadSchoolYear()
            If haslinks() Then
                Dim theArg(2) As String
                theArg(0) = "ClassID=" + hdnClassID.Value
                theArg(1) = "TermID=" + hdnTermID.Value
                theArg(2) = "Boarding=" + hdnBoarding.Value
                Alert.ShowReport("genBill", theArg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when TermID, ClassID, Boarding and Ty are all in the query string; a
    ''' missing one gives Nothing, ToString throws and the catch returns False, though hidden fields
    ''' set before that keep their values.
    ''' </summary>
    Private Function haslinks() As Boolean
        Try
            hdnTermID.Value = Request.QueryString("TermID").ToString
            hdnClassID.Value = Request.QueryString("ClassID").ToString
            hdnBoarding.Value = Request.QueryString("Boarding").ToString
            Dim t = Request.QueryString("Ty").ToString
            Return True
        Catch
            Return False
        End Try
    End Function

    Private Sub loadSchoolYear()
        ' Single quotes in the school ID are doubled so the value stays inside the SQL literal.
        Dim str As String = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" + Replace((New Utilities.GetUser()).SchoolID, "'", "''") + "'"
        Dim ut As New Utils
        ut.PopulateCombos(dopSchYear, str)
        loadClasses()
    End Sub

    Private Sub loadTerms()
        ' The list is cleared first so terms from the previous year do not remain.
        dopTerm.Items.Clear()
        Dim str As String = "select TermID,TermName from velveria.Term where YearID='" + Replace(dopSchYear.SelectedValue, "'", "''") + "'"
        Dim ut As New Utils
        ut.PopulateCombos(dopTerm, str)
        fillTermFees()
    End Sub

    Private Sub fillTermFees()
        Dim ut As New Utilities.FeesSetupManager.FeesSetupManager
        Dim dt As DataTable = ut.getTermFees(dopTerm.SelectedValue.Trim)
        grd.DataSource = dt
        grd.DataBind()
        ' Resets the class filter to its first entry to match the unfiltered term list.
        dopClass.SelectedIndex = 0
    End Sub

    Private Sub fillClassFees()
        Dim ut As New Utilities.FeesSetupManager.FeesSetupManager
        Dim dt As DataTable = Nothing
        ' An empty class selection falls back to the term-wide list.
        If dopClass.SelectedValue <> "" Then
            dt = ut.getTermFees(dopTerm.SelectedValue.Trim, dopClass.SelectedValue)
            grd.DataSource = dt
            grd.DataBind()
        Else
            fillTermFees()
        End If
    End Sub

    Private Sub loadClasses()
        Dim schID As String = (New Utilities.GetUser()).SchoolID
        Dim sql As String = ("select ClassID,ClassName" _
                    + " from velveria.Classes" _
                    + " where SchoolID = '" + Replace(schID, "'", "''") + "' Order By sortIndex")
        Dim ut As New Utils
        ut.PopulateCombos(dopClass, sql)
        ' With -1, no class is selected when the page first loads.
        dopClass.SelectedIndex = -1
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The grid's data keys must hold FeeID, ClassID and TermID in this order.
        Dim FeeID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim ClassID As String = grd.DataKeys(e.RowIndex).Values(1).ToString
        Dim TermID As String = grd.DataKeys(e.RowIndex).Values(2).ToString
        Utilities.FeesSetupManager.FeesSetupManager.DeleteFees(FeeID, ClassID, TermID)
        If dopClass.SelectedValue <> "" Then
            fillClassFees()
        Else
            fillTermFees()
        End If
    End Sub

    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        loadTerms()
    End Sub

    Protected Sub dopTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillTermFees()
    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        fillClassFees()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("SetFees.aspx?TermID=" + dopTerm.SelectedValue.Trim + "&ClassID=" + dopClass.SelectedValue)
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' fillClassFees keeps the class filter when one is set and otherwise shows the term list.
        grd.PageIndex = e.NewPageIndex
        fillClassFees()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class

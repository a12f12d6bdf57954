' Lists the fee setups for a term, optionally narrowed to a single class, and sends editing to
' SetFees.aspx. The selections form a chain: a change of school year loads its terms, a change of
' term shows all of that term's fees, and a change of class narrows the list. FeesSetupManager
' supplies the fee tables and performs deletes. Each grid row carries its term, fee item and class
' IDs as data keys.
Imports VelveRia.Classes
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic.FileIO
Imports System.Data

Partial Class myAdministrator_Setups_Fees
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' Only the school years and classes are filled on first load. The terms and the grid
            ' stay empty until a school year change fires loadTerms.
            loadSchoolYear()
        End If
    End Sub

    Private Sub loadSchoolYear()
        Dim sql As String = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopSchYear, sql)
        loadClasses()

    End Sub

    Private Sub loadTerms()
        dopTerm.Items.Clear()
        Dim sql As String = "select TermID,TermName from velveria.Term where YearID='" & dopSchYear.SelectedValue.Replace("'", "''") & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopTerm, sql)
        fillTermFees()
    End Sub

    Private Sub fillTermFees()
        Dim fees As New Utilities.FeesSetupManager.FeesSetupManager
        Dim dt As DataTable = fees.getTermFees(dopTerm.SelectedValue.Trim)
        grd.DataSource = dt
        grd.DataBind()
        ' Whenever the whole-term list is shown, the class drop-down is moved back to its first
        ' entry.
        dopClass.SelectedIndex = 0

    End Sub

    Private Sub fillClassFees()
        Dim fees As New Utilities.FeesSetupManager.FeesSetupManager
        Dim dt As DataTable = Nothing
        ' An empty class value means no class filter, so the method falls back to showing the
        ' whole term.
        If dopClass.SelectedValue <> "" Then
            dt = fees.getTermFees(dopTerm.SelectedValue.Trim, dopClass.SelectedValue)
            grd.DataSource = dt
            grd.DataBind()
        Else
            fillTermFees()
        End If
    End Sub

    Private Sub loadClasses()
        Dim sql As String = "select ClassID,ClassName from velveria.Classes where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopClass, sql)
        dopClass.SelectedIndex = -1

    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        ' The data keys are read by position: term, fee item, then class. This order must match
        ' the key fields the grid is bound with.
        Dim termID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Dim feesitemID As String = grd.DataKeys(e.RowIndex).Values(1).ToString
        Dim classID As String = grd.DataKeys(e.RowIndex).Values(2).ToString
        Utilities.FeesSetupManager.FeesSetupManager.DeleteFees(termID, feesitemID, classID)
        ' The grid is rebound using the same class filter that was in effect before the delete.
        If dopClass.SelectedValue <> "" Then
            fillClassFees()
        Else
            fillTermFees()
        End If

    End Sub

    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        loadTerms()
    End Sub

    Protected Sub dopTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTermFees()
    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillClassFees()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Editing happens on another page. The selected term and class are passed in the query
        ' string, and the class may be empty when no class is chosen.
        Response.Redirect("SetFees.aspx?TermID=" & dopTerm.SelectedValue.Trim & "&ClassID=" & dopClass.SelectedValue)
    End Sub

End Class

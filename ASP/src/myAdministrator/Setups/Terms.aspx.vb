' Maintains a school's terms: a year dropdown filters a grid of terms, the form edits one term,
' and the grid's delete removes one. Page_Load fills the year list and, when the query string
' carries a term ID, loads that term into the form. hdnID then marks the form as editing, so Save
' updates that term instead of inserting one under a generated ID. Saving a term as current first
' records the school's existing current term as its previous term and clears all current flags. It
' then refreshes the grid, clears the form and updates the class history.
Imports System.Web.Profile
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data
Imports System.Web.UI.WebControls
Imports BasicFrame.WebControls
Imports VelveRia.Classes.Utilities.Services

Partial Class myAdministrator_Setups_Terms
    Inherits BasePage

    ''' <summary>
    ''' The year list must be filled before getDetail sets its selected value. A term is loaded only
    ''' for a non-empty ID; yID may be missing, and any error while loading leaves the form blank.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then
            Dim term As String = ""
            Dim schYr As String = ""

            Call loadCombo()
            Try
                term = Request.QueryString("ID")
                schYr = Request.QueryString("yID")

                If term IsNot Nothing AndAlso term.Length > 0 Then
                    getDetail(term, schYr)
                End If
            Catch

            End Try

        End If

    End Sub


    Private Sub loadCombo()
        Dim nt As New GetUser
        Dim utl As New Utils
        Dim sql As String = "Select AcademicYear, YearID from velveRia.SchoolYear " & _
        "where SchoolID = '" & nt.SchoolID & "'"
        utl.PopulateCombos(dopSchYear, sql)
    End Sub

    ''' <summary>
    ''' The radio value is lowercased because Boolean.ToString gives "True" or "False", while the
    ''' list uses "true" and "false", as clear shows.
    ''' </summary>
    Private Sub getDetail(ByVal termID As String, ByVal yearID As String)
        Dim nt As New GetUser
        Dim utl As New Utils
        Dim str As String = nt.SchoolID

        Dim obj As VelveRia.Classes.Data.School.Term = VelveRia.Classes.Data.School.Term.Get(termID, str, yearID)
        dopSchYear.SelectedValue = obj.YearID
        ' An empty stored date leaves its picker empty.
        bdpBeginningDate.SelectedValue = obj.BeginningDate
        bdpEndingDate.SelectedValue = obj.EndingDate
        txtTerm.Text = obj.TermName
        txtSIndex.Text = obj.SortIndex.ToString()
        radCurrent.SelectedValue = obj.IsCurrent.ToString().ToLower()
        hdnID.Value = obj.TermID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim obj As New VelveRia.Classes.Data.School.Term
        Dim utl As New Utils
        Dim sf As New StringFunctions

        obj.SchoolID = New GetUser().SchoolID
        ' A filled hdnID means the form holds an existing term, so its ID is kept and Update is
        ' used below. Otherwise a new ID is generated and the term is inserted.
        If hdnID.Value.Length > 0 Then
            obj.TermID = hdnID.Value
        Else
            Dim intID As New GenerateID("TE", "", "Term", "TermID", 3, 5)
            obj.TermID = intID.getID(3, "velveria")
        End If
        ' Order matters: SavePrevTerm must read the school's current term before resetTerms clears
        ' every IsCurrent flag, or it would record an empty TermID. A sort index that is not a whole
        ' number stops the save below, so the school's current term is then left as it is.
        If Convert.ToBoolean(radCurrent.SelectedValue) AndAlso Integer.TryParse(txtSIndex.Text, Nothing) Then
            Call SavePrevTerm(obj.SchoolID)
            Call resetTerms(obj.SchoolID)
        End If
        obj.YearID = dopSchYear.SelectedValue
        obj.BeginningDate = bdpBeginningDate.SelectedValue
        obj.EndingDate = bdpEndingDate.SelectedValue
        ' When this term was marked current, resetTerms has just cleared its stored flag along
        ' with the others, so this value sets it again on save.
        obj.IsCurrent = Convert.ToBoolean(radCurrent.SelectedValue)
        obj.TermName = sf.Title(txtTerm.Text)
        Try
            obj.SortIndex = utl.getIntValue(txtSIndex)
        Catch
            Alert.Show("Sort Index Should be a whole number")
            txtSIndex.Focus()
            Exit Sub
        End Try


        If hdnID.Value.Length <= 0 Then
            obj.Insert()
        Else
            obj.Update()
        End If
        ' The grid is refreshed for the year chosen in the dropdown. The form is then cleared, so
        ' the next Save inserts a new term.
        Call fillData(dopSchYear.SelectedValue)
        Call clear()

        Dim Util As New ClassesManager
        Util.setClassHistory()

        Alert.Show("Saved Successfully")
    End Sub

    ''' <summary>
    ''' Clears IsCurrent for every term of the school in one SQL update, including the term being
    ''' saved.
    ''' </summary>
    Private Sub resetTerms(ByVal SchoolID As String)
        Dim dbTerm As New DataUtil
        Dim strSql As String = ""
        strSql = "UPDATE velveria.Term set IsCurrent='false' " & _
         "where IsCurrent='true' and SchoolID='" & SchoolID & "'"

        dbTerm.CustomUpdate(strSql)
    End Sub

    ''' <summary>
    ''' Stores the ID of the first term flagged current as the school's previous term, updating the
    ''' existing record or inserting when Update fails. With no current term the stored ID is empty.
    ''' When the term being saved was already current, it records itself.
    ''' </summary>
    Private Sub SavePrevTerm(ByVal SchoolID As String)
        Dim TermID As String = ""
        Dim oTerm As New VelveRia.Classes.Data.School.Term
        oTerm.SchoolID = SchoolID
        oTerm.IsCurrent = True
        Dim dblTerm() As VelveRia.Classes.Data.School.Term = VelveRia.Classes.Data.School.Term.Search(oTerm)
        If dblTerm.Length > 0 Then
            TermID = dblTerm(0).TermID
        End If
        Dim obj As New VelveRia.Classes.Data.School.PrevTerm
        obj.SchoolID = SchoolID
        obj.TermID = TermID
        Try
            obj.Update()
        Catch
            obj.Insert()
        End Try

    End Sub

    ''' <summary>
    ''' Emptying hdnID puts the form back in insert mode; the year dropdown keeps its selection.
    ''' </summary>
    Private Sub clear()
        hdnID.Value = ""
        txtTerm.Text = ""
        txtSIndex.Text = ""
        radCurrent.SelectedValue = "false"
        bdpEndingDate.SelectedValue = ""
        bdpBeginningDate.SelectedValue = ""
    End Sub
    ''' <summary>
    ''' Binds the grid to every term matching the school and the given year.
    ''' </summary>
    Private Sub fillData(ByVal yearID As String)
        Dim nt As New GetUser
        Dim obj As New VelveRia.Classes.Data.School.Term
        obj.SchoolID = nt.SchoolID
        obj.YearID = yearID
        Dim dbl() As VelveRia.Classes.Data.School.Term = VelveRia.Classes.Data.School.Term.Search(obj)
        grd.DataSource = dbl
        grd.DataBind()
    End Sub

    ''' <summary>
    ''' An empty selection leaves the grid as it is.
    ''' </summary>
    Protected Sub dopSchYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If dopSchYear.SelectedValue <> "" Then
            Call fillData(dopSchYear.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' The row's first data key is the TermID, and the term is fetched with the year in the
    ''' dropdown. If it is the term being edited, the form is cleared so Save does not update a
    ''' deleted term. A failed delete is ignored and the grid is not refreshed.
    ''' </summary>
    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim nt As New GetUser
        Dim str As String = nt.SchoolID
        Dim TermID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim obj As VelveRia.Classes.Data.School.Term = VelveRia.Classes.Data.School.Term.Get(TermID, str, dopSchYear.SelectedValue)
        Try
            obj.Delete()
            If hdnID.Value = TermID Then
                Call clear()
            End If
            Call fillData(dopSchYear.SelectedValue)
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Only data rows get the hover highlight. The row's original background is kept in an expando
    ''' property so mouseout can restore it.
    ''' </summary>
    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then

            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")

        End If
    End Sub
End Class

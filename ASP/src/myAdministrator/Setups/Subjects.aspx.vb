' Maintains the current school's subjects, with a form for one subject and a grid listing all of
' them. Page_Load fills the category drop-down and the grid, then loads the subject named by the
' ID query string into the form. hdnID is the edit key: when it is non-empty, saving updates that
' subject, and when it is empty, saving generates a new SubjectID and inserts. After a save or
' delete, clear resets the form and fillData rebinds the grid.
Imports VelveRia.Classes
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic.FileIO
Imports System.Data

Partial Class myAdministrator_Setups_Subjects
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' loadCombo must run before getDetail so the category value can be selected.
            loadCombo()
            fillData()
            Try
                Dim ID As String = Request.QueryString("ID")
                If Not String.IsNullOrEmpty(ID) Then getDetail(ID)
            Catch
            End Try
            txtSubject.Focus()
        End If
    End Sub

    Private Sub loadCombo()
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        ' Categories are listed in SortIndex order.
        Dim sql As String = "Select subCatID, Category from velveria.SubCategory Where SchoolID = '" & schoolID & "' Order By SortIndex"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopSubCat, sql)
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        Dim item As Data.School.Subjects = Data.School.Subjects.Get(ID, schoolID)
        txtSubject.Text = item.SubjectName
        txtsIndex.Text = item.SIndex.ToString
        txtAbbr.Text = item.Abbrev
        txtAttestName.Text = item.SubAttestName
        ' A category missing from the list does not stop the load. hdnID is still set, so a save
        ' updates this subject with whatever category is then selected.
        Try
            dopSubCat.SelectedValue = item.SubCat
        Catch ex As Exception
        End Try
        hdnID.Value = item.SubjectID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As New Data.School.Subjects
        item.SchoolID = New Utilities.GetUser().SchoolID
        Dim sf As New Utilities.StringFunctions
        If hdnID.Value.Length > 0 Then
            item.SubjectID = hdnID.Value
        Else
            Dim genID As New Utilities.GenerateID("S", "", "Subjects", "SubjectID", 2, 4)
            item.SubjectID = genID.getID(3, "velveria")
        End If
        item.SubjectName = sf.Title(txtSubject.Text)
        item.SubAttestName = sf.Title(txtAttestName.Text)
        item.SubCat = dopSubCat.SelectedValue
        ' An empty sort index leaves SIndex at its default. Non-numeric text makes Integer.Parse
        ' throw, and nothing here catches it.
        If txtsIndex.Text.Length > 0 Then
            item.SIndex = Integer.Parse(txtsIndex.Text)
        End If
        item.Abbrev = sf.Upper(txtAbbr.Text)

        ' This test must match the one that chose between the kept ID and a generated one.
        If hdnID.Value.Length <= 0 Then
            item.Insert()
        Else
            item.Update()
        End If
        Utilities.Alert.Show("Saved Successfully")
        clear()
        fillData()
    End Sub


    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        ' The first data key is the SubjectID, and the record is reloaded scoped to the user's
        ' school.
        Dim subjectID As String = grd.DataKeys(e.RowIndex).Values(0).ToString
        Try
            Dim item As Data.School.Subjects = Data.School.Subjects.Get(subjectID, schoolID)
            item.Delete()
            ' If the deleted subject was open in the form, the form is cleared so a save does not
            ' update a deleted record.
            If hdnID.Value = subjectID Then
                clear()
            End If
            fillData()
        Catch
            ' On failure the grid is not rebound.
            Utilities.Alert.Show("Could not delete the subject")
        End Try
    End Sub

    Private Sub fillData()
        Dim criteria As New Data.School.Subjects
        criteria.SchoolID = New Utilities.GetUser().SchoolID
        Dim items() As Data.School.Subjects = Data.School.Subjects.Search(criteria)
        grd.DataSource = items
        grd.DataBind()
    End Sub

    Private Sub clear()
        hdnID.Value = ""
        txtAbbr.Text = ""
        txtSubject.Text = ""
        txtsIndex.Text = ""
        txtSubject.Text = ""
        txtAttestName.Text = ""
        ' This needs an item whose value is empty, because DropDownList throws for a value not in
        ' its list.
        dopSubCat.SelectedValue = ""
        txtSubject.Focus()
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' fillData refetches every subject of the school, and the grid shows the new page from it.
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

End Class

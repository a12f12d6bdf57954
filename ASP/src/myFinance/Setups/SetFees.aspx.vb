' Code-behind for a page that builds a fee schedule, made of fee items with amounts, and applies
' it to a list of class and term entries before saving both in one step. Both working lists, the
' total, the save mode and the row-edit keys are shared members reached through the
' FeesSetupManager type name, and the grids are bound straight from those lists. The first request
' resets the columns and sets Add mode; an Edit query string preloads both lists. Add, edit and
' delete handlers change the lists, then rebind, and btnSave_Click hands everything to save.
Imports VelveRia.Classes.Utilities
Imports FeesSetupManager = VelveRia.Classes.Utilities.FeesSetupManager.FeesSetupManager

Partial Public Class myFinance_Setups_SetFees
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Setup runs only on the first request, so postbacks keep the lists built so far.
        If Not IsPostBack Then
            loadCombo()
            FeesSetupManager.setFeesItemColumns()
            FeesSetupManager.setclassItemColumns()
            FeesSetupManager.Mode = FeesSetupManager.SaveMode.Add
            Try
                Dim mode As String = Request.QueryString("Mode")
                Dim termId As String = Request.QueryString("TermID")
                Dim classId As String = Request.QueryString("ClassID")
                If Not String.IsNullOrEmpty(mode) Then
                    ' CompareTo is case-sensitive, so only the exact text Edit switches modes; any
                    ' other Mode value stays in Add mode.
                    If mode.CompareTo("Edit") = 0 Then
                        FeesSetupManager.Mode = FeesSetupManager.SaveMode.Edit
                        Dim boarding As String = Request.QueryString("Boarding")
                        Dim fManager As New FeesSetupManager
                        ' Boolean.Parse throws when Boarding is missing or not True/False, and the
                        ' Catch then reports the load failure.
                        Dim dt As DataTable = fManager.getClassFees(termId, classId, Boolean.Parse(boarding))
                        FeesSetupManager.feesItemsList = dt
                        Dim dd As DataTable = fManager.getTermFees(termId, classId, boarding)
                        FeesSetupManager.classItemsList = dd
                        fillItems()
                        fillclassItems()
                        ' In edit mode the class picker panel and grid columns 4 and 5 are hidden,
                        ' so the preloaded class list is not changed here.
                        pnlClass.Visible = False
                        grd_Class_List.Columns(5).Visible = False
                        grd_Class_List.Columns(4).Visible = False

                    End If
                End If
            Catch ex As Exception
                Alert.Show("The fees could not be loaded for editing.")
            End Try


            ' Terms depend on the selected academic year, so this must run after loadCombo has
            ' filled dopAccYear.
            fillTerm()
        End If
    End Sub

    Private Sub loadCombo()
        ' Each query doubles single quotes in SchoolID so the value stays inside its quoted
        ' literal.
        Dim sqlc As String = "select FeesItemID,ItemName from velveria.FeesItems Where SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "'"
        Dim sqlcl As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "' Order By sortIndex"
        Dim sqlt As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "' ORDER BY YearID DESC"
        Dim cb As New Utils
        cb.PopulateCombos(Me.dopFeesItem, sqlc)
        cb.PopulateCombos(Me.dopAccYear, sqlt)
        cb.PopulateCombos(Me.dopClass, sqlcl)

    End Sub

    Private Sub fillItems()
        grd_list.DataSource = FeesSetupManager.feesItemsList
        grd_list.DataBind()


        ' The displayed total is reset from TotalAmount on every rebind.
        Me.lblTotalAmount.Text = FeesSetupManager.TotalAmount.ToString
    End Sub
    Private Sub fillclassItems()
        grd_Class_List.DataSource = FeesSetupManager.classItemsList
        grd_Class_List.DataBind()

    End Sub
    Private Sub clearItems()
        ' Index 0 is the first entry PopulateCombos put in the list.
        dopFeesItem.SelectedIndex = 0
        txtAmount.Text = ""
    End Sub
    Private Sub clearClassItems()
        dopClass.SelectedIndex = 0
    End Sub
    Protected Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Any exception from adding the item, such as a bad amount or a duplicate, is reported
            ' by the Catch, and the list and form stay unchanged.
            FeesSetupManager.addToFeeslist(dopFeesItem.SelectedValue, dopFeesItem.SelectedItem.Text, txtAmount.Text)
            fillItems()
            clearItems()
        Catch ex As Exception
            Alert.Show("The item could not be added. Check the amount and make sure the item is not already in the list.")
        End Try
    End Sub

    Protected Sub btnAddClass_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' radBoarding.SelectedValue must parse as a Boolean. With nothing selected the parse
            ' throws, the Catch reports it, and no class entry is added.
            FeesSetupManager.addToClasslist(dopAccYear.SelectedItem.Text, dopTerm.SelectedItem.Text, dopClass.SelectedItem.Text, Boolean.Parse(radBoarding.SelectedValue), dopTerm.SelectedValue, dopClass.SelectedValue)
            fillclassItems()
            clearClassItems()
        Catch ex As Exception
            Alert.Show("The class could not be added. Make sure a boarding option is selected.")
        End Try
    End Sub

    Protected Sub grd_Class_List_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' Row indexes restart on each grid page, so the list position is page index times page
        ' size plus row index, e.g. page 2, size 10, row 3 gives 23.
        FeesSetupManager.RemoveClassItem(grd_Class_List.PageIndex * grd_Class_List.PageSize + e.RowIndex)
        fillclassItems()
    End Sub

    Protected Sub grd_list_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)

        ' DataKeys value 1 is the row amount and value 0 is the fee item ID, as used here and in
        ' grd_list_Edit.
        Dim amount As String = Me.grd_list.DataKeys(e.RowIndex).Values(1).ToString
        Dim lamount As Single = Single.Parse(amount)
        Dim totalAmount As String = Me.lblTotalAmount.Text
        Dim lTotalAmount As Single = Single.Parse(totalAmount)
        ' Example: a total of 500 minus an amount of 120 shows 380, although fillItems below
        ' rewrites the label from TotalAmount.
        lblTotalAmount.Text = Convert.ToString((lTotalAmount - lamount))
        FeesSetupManager.RemoveFeesItem(grd_list.PageIndex * grd_list.PageSize + e.RowIndex)
        fillItems()
    End Sub


    Protected Sub grd_list_Edit(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)

        Dim feesID As String = Me.grd_list.DataKeys(e.NewEditIndex).Values(0).ToString
        Dim amount As String = Me.grd_list.DataKeys(e.NewEditIndex).Values(1).ToString
        ' The row's ID and amount go back into the add form, and its amount leaves the shown total
        ' (500 minus 120 shows 380), because no rebind follows here.
        Me.txtAmount.Text = amount
        dopFeesItem.SelectedValue = feesID
        Dim lamount As Single = Single.Parse(amount)
        Dim totalAmount As String = Me.lblTotalAmount.Text
        Dim lTotalAmount As Single = Single.Parse(totalAmount)
        lblTotalAmount.Text = Convert.ToString((lTotalAmount - lamount))
        ' The absolute list position of the row being edited is stored for the manager to use.
        FeesSetupManager.FeesltemEditKey = grd_list.PageIndex * grd_list.PageSize + e.NewEditIndex

    End Sub

    Protected Sub grd_Class_list_Edit(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        FeesSetupManager.ClassltemEditKey = grd_Class_List.PageIndex * grd_Class_List.PageSize + e.NewEditIndex
        ' The year is matched by its displayed text, which is stored as DataKeys value 3.
        Me.dopAccYear.SelectedIndex = Me.dopAccYear.Items.IndexOf(Me.dopAccYear.Items.FindByText(grd_Class_List.DataKeys(e.NewEditIndex).Values(3).ToString))
        ' The terms must be reloaded for that year before the term ID can be selected.
        fillTerm()
        Me.dopTerm.SelectedValue = grd_Class_List.DataKeys(e.NewEditIndex).Values(0).ToString
        Me.dopClass.SelectedValue = grd_Class_List.DataKeys(e.NewEditIndex).Values(1).ToString
        ' Boolean text such as True is lowercased to match the radio button item values.
        Me.radBoarding.SelectedValue = grd_Class_List.DataKeys(e.NewEditIndex).Values(2).ToString.ToLower

    End Sub
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)

        If FeesSetupManager.save() Then
            Alert.Show("Saved Successfully")
            ' After a save only the class list is cleared; the fee items stay for the next
            ' classes.
            FeesSetupManager.clearClassItem()
            fillclassItems()
            ' In edit mode the browser goes back to Fees.aspx two seconds after the success
            ' message.
            If FeesSetupManager.Mode = FeesSetupManager.SaveMode.Edit Then Response.AddHeader("REFRESH", "2, url='Fees.aspx'")
        Else
            Alert.Show("Saved Error!Make sure fees for the class(s) has not already been set")
        End If
    End Sub

    Protected Sub grd_list_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        ' The grid is bound by hand, so it must be rebound after changing the page.
        grd_list.PageIndex = e.NewPageIndex
        fillItems()
    End Sub

    Protected Sub grd_Class_List_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd_Class_List.PageIndex = e.NewPageIndex
        fillclassItems()
    End Sub


    Protected Sub dopAccYear_SelectedIndexChanged(sender As Object, e As EventArgs)
        fillTerm()
    End Sub

    Private Sub fillTerm()
        Dim sqlt As String = " Select TermID,TermName from velveria.Term where YearID='" & Replace(dopAccYear.SelectedValue, "'", "''") & "' and SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "' order by TermID DESC"
        Dim uu As New Utils
        uu.PopulateCombos(Me.dopTerm, sqlt)
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        If e.Row.RowType = System.Web.UI.WebControls.DataControlRowType.DataRow Then
            ' The row's own background colour is kept on the element so onmouseout can restore it.
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub
End Class

' Builds a list of fee items and amounts for a term and saves it through Fund.FundManager.
' FundManager holds the list, its total and the index of the item being edited across postbacks.
' Add, edit and delete change that list and then rebind grd_list from it. Saving passes the whole
' list to FundManager.save along with the stored term.
Imports VelveRia.Classes
Imports VelveRia.Classes.Logic

Partial Class myFund_Setups_fundSetup
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            loadCombo()
            Fund.FundManager.setFeesItemColumns()
            Try
                Dim mode As String = Request.QueryString("Mode")
                Dim TermID As String = Request.QueryString("TermID")
                ' Copied into a hidden field so btnSave_Click can read the term on a later
                ' postback.
                hdnTermID.Value = TermID
                If Not String.IsNullOrEmpty(mode) Then
                    'This is edit mode    
                    If mode.CompareTo("Edit") = 0 Then
                        ' For the time being
                    End If
                End If
            Catch
                ' Just in case Mode or TermID are not available
            End Try

            fillTerm()
        End If

    End Sub

#Region "Populating lookup"
    Private Sub loadCombo()
        Dim SchoolID As String = (New Utilities.GetUser).SchoolID
        Dim sqlFees As String = "select FeesItemID,ItemName from velveria.FundItems Where SchoolID = '" + SchoolID + "'"
        Dim ySQL As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" + SchoolID + "' ORDER BY YearID DESC"
        Dim u As New Utilities.Utils
        ' Fills the fee item dropdown from a query limited to the current school.
        u.PopulateCombos(dopFeesItem, sqlFees)
    End Sub
#End Region

#Region "Filling Combos"
    Private Sub fillTerm()
        Dim u As New Utilities.Utils
    End Sub
#End Region

#Region "FeesItems"
    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Any exception from adding or rebinding is caught and reported with one alert, and
            ' the form is then left uncleared.
            VelveRia.Classes.Logic.Fund.FundManager.addToFeeslist(dopFeesItem.SelectedValue, dopFeesItem.SelectedItem.Text, txtAmount.Text)
            fillItems()
            clearItems()
        Catch
            Utilities.Alert.Show("The item could not be added. Check the amount and make sure the item is not already in the list.")
        End Try
    End Sub
    Private Sub clearItems()
        dopFeesItem.SelectedIndex = 0
        txtAmount.Text = ""

    End Sub

    Protected Sub grd_list_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        grd_list.PageIndex = e.NewPageIndex
        fillItems()
    End Sub

    Protected Sub grd_list_Edit(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        Dim FeesItemID As String = grd_list.DataKeys(e.NewEditIndex).Values(0).ToString
        Dim FeesItemName As String = grd_list.DataKeys(e.NewEditIndex).Values(1).ToString

        txtAmount.Text = FeesItemName
        dopFeesItem.SelectedValue = FeesItemID
        ' The second data key holds the row's amount. It is parsed and taken off the displayed
        ' total so that adding it again restores the total: 500 with a 120 row shows 380.
        Dim editAmt As Single = Single.Parse(FeesItemName)
        Dim tamount As Single = Single.Parse(lblTotalAmount.Text)
        ' The key stored next is the row's index in the whole list: page index times page size
        ' plus the row. Page index 1 with size 10 and row 3 gives 13.
        lblTotalAmount.Text = Convert.ToString(tamount - editAmt)
        'This will hold the index of the feesItem selected to be edited on the feesItemlist
        Fund.FundManager.FeesltemEditKey = grd_list.PageIndex * grd_list.PageSize + e.NewEditIndex
    End Sub

    Protected Sub grd_list_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim FeesItemName As String = grd_list.DataKeys(e.RowIndex).Values(1).ToString
        Dim a As Single = Single.Parse(FeesItemName)

        'Subtract the amount of the feesItem being deleted from the total amount of items
        Dim totAmount As Single = Single.Parse(lblTotalAmount.Text)
        lblTotalAmount.Text = Convert.ToString(totAmount - a)
        ' Uses the same whole-list index as editing. fillItems then rewrites the total label from
        ' FundManager.TotalAmount.
        Fund.FundManager.RemoveFeesItem(grd_list.PageIndex * grd_list.PageSize + e.RowIndex)
        fillItems()
    End Sub
    Private Sub fillItems()
        grd_list.DataSource = VelveRia.Classes.Logic.Fund.FundManager.feesItemsList
        grd_list.DataBind()
        lblTotalAmount.Text = Fund.FundManager.TotalAmount.ToString
    End Sub
#End Region

#Region "Saving"
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' On success, a REFRESH header sends the browser to fund.aspx after two seconds.
        If Fund.FundManager.save(hdnTermID.Value) Then
            Utilities.Alert.Show("Saved Successfully")
            Response.AddHeader("REFRESH", "2, url='fund.aspx'")
        Else
            Utilities.Alert.Show("Saved Error!Make sure fees for the class(s) has not already been set")
        End If
    End Sub
#End Region

End Class

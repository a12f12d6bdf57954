' Builds a fees setup from two working lists held on FeesSetupManager: fees items with amounts,
' and term/class/boarding rows. Page_Load starts in Add mode. With Mode=Edit in the query string,
' it switches to Edit and loads the existing fees and class rows for the given TermID, ClassID and
' Boarding. The add, edit and delete handlers change those lists through helpers such as
' addToFeeslist and RemoveFeesItem, then rebind the grids through fillItems and fillclassItems.
' btnSave_Click hands the lists to save().
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Utilities.FeesSetupManager.FeesSetupManager
Imports FeesSetupManager = VelveRia.Classes.Utilities.FeesSetupManager.FeesSetupManager

Partial Public Class myAdministrator_Setups_SetFees
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' The grid columns are set up before any list is bound to them.
            setFeesItemColumns()
            setclassItemColumns()
            ' Mode is reset to Add on each first load, and only Mode=Edit in the query string
            ' switches it.
            FeesSetupManager.Mode = FeesSetupManager.SaveMode.Add
            loadCombo()
            Try
                Dim mode As String = Request.QueryString("Mode")
                Dim TermID As String = Request.QueryString("TermID")
                Dim ClassID As String = Request.QueryString("ClassID")
                If Not String.IsNullOrEmpty(mode) Then
                    ' String.CompareTo is case-sensitive, so only "Edit" spelled exactly this way
                    ' turns on edit mode.
                    If mode.CompareTo("Edit") = 0 Then
                        FeesSetupManager.Mode = FeesSetupManager.SaveMode.Edit


                        Dim Boarding As String = Request.QueryString("Boarding")
                        ' Boolean.Parse throws if Boarding is missing or is not "true" or "false"
                        ' in any case. The Catch below then shows the alert.
                        Dim feesdt As DataTable = New FeesSetupManager().getClassFees(TermID, ClassID, Boolean.Parse(Boarding))
                        FeesSetupManager.feesItemsList = feesdt

                        Dim classdt As DataTable = New FeesSetupManager().getTermFees(TermID, ClassID, Boarding)
                        FeesSetupManager.classItemsList = classdt

                        fillItems()
                        fillclassItems()
                        ' In edit mode the term and class to edit are fixed, so the class entry
                        ' panel is hidden. Columns 4 and 5 are hidden by position, so reordering
                        ' the grid's columns changes which ones disappear.
                        pnlClass.Visible = False

                        grd_Class_List.Columns(5).Visible = False
                        grd_Class_List.Columns(4).Visible = False
                    End If
                End If

            Catch
                Alert.Show("Could not load the fees for editing")
            End Try
        End If

    End Sub

    Private Sub loadCombo()
        Dim itemStr As String = _
        "select FeesItemID,ItemName from velveria.FeesItems Where SchoolID = '" & (New GetUser()).SchoolID & "'"
        ' Term text is built as "Name [Year]", and dopTerm_SelectedIndexChanged relies on that
        ' shape.
        Dim termStr As String = _
        "select t.TermID,(t.TermName+' ['+y.AcademicYear+']') as TermName from velveria.Term t inner join velveria.SchoolYear y on y.YearID=t.YearID and t.SchoolID = '" & (New GetUser()).SchoolID & "'"
        Dim classStr As String = _
       "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & (New GetUser()).SchoolID & "'"
        Dim Utility As New Utils
        Utility.PopulateCombos(Me.dopFeesItem, itemStr)
        Utility.PopulateCombos(Me.dopTerm, termStr)
        Utility.PopulateCombos(Me.dopClass, classStr)
    End Sub

    Private Sub fillItems()
        grd_list.DataSource = FeesSetupManager.feesItemsList
        grd_list.DataBind()
        ' The total box always shows the manager's TotalAmount after a rebind.
        txtTotalAmount.Text = FeesSetupManager.TotalAmount.ToString()
    End Sub
    Private Sub fillclassItems()
        grd_Class_List.DataSource = FeesSetupManager.classItemsList
        grd_Class_List.DataBind()
    End Sub
    Private Sub clearItems()
        dopFeesItem.SelectedIndex = 0
        txtAmount.Text = ""
    End Sub
    Private Sub clearClassItems()
        dopClass.SelectedIndex = 0
    End Sub

    Protected Sub dopTerm_SelectedIndexChanged(ByVal sender As Object, _
                 ByVal e As System.EventArgs)
        ' For text "First [A]", IndexOf finds the bracket, Substring gives "A]", and TrimEnd
        ' leaves "A". Without a '[', IndexOf gives -1 and Substring(0) returns the whole text.
        Dim yeartext As Integer = dopTerm.SelectedItem.Text.IndexOf("["c)
        txtAccYear.Text = dopTerm.SelectedItem.Text.Substring(yeartext + 1).TrimEnd("]"c)

    End Sub
    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The amount goes on as text, so a bad amount fails inside addToFeeslist and reaches
            ' the alert.
            addToFeeslist(dopFeesItem.SelectedValue, dopFeesItem.SelectedItem.Text, txtAmount.Text)
            fillItems()
            clearItems()
        Catch
            Alert.Show("Could not add the fees item. Check the amount entered")

        End Try
    End Sub

    Protected Sub btnAddClass_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Boolean.Parse throws when no boarding option is chosen, because SelectedValue is
            ' then empty.
            addToClasslist(txtAccYear.Text, dopTerm.SelectedItem.Text, dopClass.SelectedItem.Text, Boolean.Parse(radBoarding.SelectedValue), dopTerm.SelectedValue, dopClass.SelectedValue)
            fillclassItems()
            clearClassItems()
        Catch
            Alert.Show("Could not add the class. Make sure a boarding option is selected")

        End Try
    End Sub

    Protected Sub grd_Class_List_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        RemoveClassItem(e.RowIndex)
        fillclassItems()
    End Sub

    Protected Sub grd_list_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        ' The second data key holds the row's amount. For a total of 500 and a row of 120, the box
        ' shows 380 until fillItems writes TotalAmount back.
        Dim strAmount As String = grd_list.DataKeys(e.RowIndex).Values(1).ToString()
        Dim amount As Single = Single.Parse(strAmount)
        Dim total As Single = Single.Parse(txtTotalAmount.Text)
        txtTotalAmount.Text = Convert.ToString(total - amount)
        RemoveFeesItem(e.RowIndex)
        fillItems()
    End Sub

    ''' <summary>
    ''' Editing loads the row into the entry controls and takes its amount out of the shown total,
    ''' so the figure excludes the row while it is changed.
    ''' </summary>
    Protected Sub grd_list_Edit(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        Dim itemid As String = grd_list.DataKeys(e.NewEditIndex).Values(0).ToString()
        Dim amount As String = grd_list.DataKeys(e.NewEditIndex).Values(1).ToString()
        txtAmount.Text = amount
        dopFeesItem.SelectedValue = itemid
        Dim famount As Single = Single.Parse(amount)
        Dim total As Single = Single.Parse(txtTotalAmount.Text)
        txtTotalAmount.Text = Convert.ToString(total - famount)
        ' The stored key is the grid row index, not a fees item ID.
        FeesSetupManager.FeesltemEditKey = e.NewEditIndex

    End Sub


    ''' <summary>
    ''' The first four data keys are read by position as term, class, boarding and year.
    ''' </summary>
    Protected Sub grd_Class_list_Edit(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs)
        FeesSetupManager.ClassltemEditKey = e.NewEditIndex
        dopTerm.SelectedValue = grd_Class_List.DataKeys(e.NewEditIndex).Values(0).ToString()
        dopClass.SelectedValue = grd_Class_List.DataKeys(e.NewEditIndex).Values(1).ToString()
        radBoarding.SelectedValue = grd_Class_List.DataKeys(e.NewEditIndex).Values(2).ToString().ToLower()
        txtAccYear.Text = grd_Class_List.DataKeys(e.NewEditIndex).Values(3).ToString().ToLower()

    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' save() returning False is reported as a likely duplicate setup.
        If save() = True Then

            Alert.Show("Saved Successfully")
            clearClassItem()
            fillclassItems()
            If FeesSetupManager.Mode = FeesSetupManager.SaveMode.Edit Then
                ' In edit mode the REFRESH header sends the browser to Fees.aspx after two
                ' seconds, so the success alert is still seen.
                Response.AddHeader("REFRESH", "2, url='Fees.aspx'")
            End If
        Else
            Alert.Show("Saved Error!Make sure fees for the class(s) has not already been set")
        End If
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)

        If (e.Row.RowType = DataControlRowType.DataRow) Then

            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")

        End If
    End Sub



End Class

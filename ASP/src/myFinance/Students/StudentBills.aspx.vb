' Sets up additional fee items for one student and term on top of the standard class fees. After
' Find confirms the student, the user picks a year, which fills the terms, then a term, class and
' boarding option. Get Fees shows the class fees in grd and loads any additional items already
' saved for the student. The items and their total are held on FeesSetupManager, not the page: the
' add, edit and delete handlers change them and fillItems redisplays them. Apply passes the term
' and student to FeesSetupManager and saves the list.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Partial Public Class myFinance_Students_StudentBills
    Inherits BasePage
#Region "Controls"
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
    Protected lbTitle As Label
    Protected dopSchYear As DropDownList
    Protected RequiredFieldValidator4 As RequiredFieldValidator
    Protected lblProg As Label
    Protected dopTerm As DropDownList
    Protected RequiredFieldValidator1 As RequiredFieldValidator
    Protected lblBeginDate As Label
    Protected dopClass As DropDownList
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected Label7 As Label
    Protected radBoarding As RadioButtonList
    Protected btnGetFees As Button
    Protected grd As GridView
    Protected Label1 As Label
    Protected lbClassCat As Label
    Protected txtNewItem As TextBox
    Protected RequiredFieldValidator5 As RequiredFieldValidator
    Protected Label2 As Label
    Protected txtAmount As TextBox
    Protected RangeValidator1 As RangeValidator
    Protected RequiredFieldValidator6 As RequiredFieldValidator
    Protected Label4 As Label
    Protected txtTotalAmount As TextBox
    Protected btnAdd As Button
    Protected grd_list As GridView
    Protected btnApplyNew As Button
    Protected btnPrint As Button
    Protected pnlDisplay As Panel
#End Region

#Region "Methods"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            ' Prepares the shared item list columns and starts in Add mode before any fees are
            ' loaded; terms stay empty until a year is chosen.
            Utilities.FeesSetupManager.FeesSetupManager.setFeesItemColumns()
            Utilities.FeesSetupManager.FeesSetupManager.Mode = Utilities.FeesSetupManager.FeesSetupManager.SaveMode.Add
            loadSchoolYear()
        End If
    End Sub
    Private Sub fillItems()
        grd_list.DataSource = Utilities.FeesSetupManager.FeesSetupManager.feesItemsList
        grd_list.DataBind()
        txtTotalAmount.Text = Utilities.FeesSetupManager.FeesSetupManager.TotalAmount.ToString()
    End Sub
    Private Sub clearItems()
        txtNewItem.Text = ""
        txtAmount.Text = ""
    End Sub
    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Takes the typed item name and amount; whatever exception the manager raises is shown
            ' with its own message.
            Utilities.FeesSetupManager.FeesSetupManager.addToFeeslist(txtNewItem.Text, txtAmount.Text)
            fillItems()
            clearItems()
        Catch ex As Exception
            Utilities.Alert.Show(ex.Message)
        End Try
    End Sub
    Private Sub loadSchoolYear()
        Dim strSQL As String
        strSQL = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = " & "'" & New GetUser().SchoolID & "'"
        Call New Utilities.Utils().PopulateCombos(dopSchYear, strSQL)
        loadClasses()
    End Sub
    Private Sub loadClasses()
        Dim strSQL As String
        strSQL = "select ClassID,ClassName from velveria.Classes where SchoolID = " & "'" & New GetUser().SchoolID & "'"
        Call New Utilities.Utils().PopulateCombos(dopClass, strSQL)
        ' An index of -1 leaves no class selected after the combo is filled, so none is chosen
        ' until the user picks one.
        dopClass.SelectedIndex = -1
    End Sub
    Private Sub loadTerms()
        dopTerm.Items.Clear()
        Dim strSQL As String = ""
        strSQL = "select TermID,TermName from velveria.Term where YearID='" & Replace(dopSchYear.SelectedValue, "'", "''") & "'"
        Call New Utilities.Utils().PopulateCombos(dopTerm, strSQL)
    End Sub
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        ' fillList rebinds both grids and, when a term bill exists, reloads the saved additional
        ' items, so changing grd's page can replace unsaved changes in grd_list.
        fillList()
        grd.DataBind()
    End Sub
    Private Sub fillList()
        Dim oFees As New Utilities.FeesSetupManager.FeesSetupManager
        Dim dt As DataTable = Nothing
        ' Boolean.Parse needs radBoarding's value to read True or False in any case, so it throws
        ' with no option chosen; getTermFees below takes the same value as text.
        dt = oFees.getClassFees(dopTerm.SelectedValue.Trim, dopClass.SelectedValue, Boolean.Parse(radBoarding.SelectedValue))
        grd.DataSource = dt
        grd.DataBind()
        Dim dtAddFees As DataTable = oFees.getTermFees(dopTerm.SelectedValue, dopClass.SelectedValue, radBoarding.SelectedValue)
        ' Only when a term bill exists is the shared list cleared, the total seeded from TotalBill
        ' and the student's items loaded; otherwise grd_list and the total keep what they showed.
        If dtAddFees.Rows.Count > 0 Then
            txtTotalAmount.Text = dtAddFees.Rows(0)("TotalBill").ToString
            Utilities.FeesSetupManager.FeesSetupManager.clearFeesItem()
            Utilities.FeesSetupManager.FeesSetupManager.TotalAmount = Single.Parse(dtAddFees.Rows(0)("TotalBill").ToString)
            getAddFees()
        End If
    End Sub
    Private Sub getAddFees()
        Dim schoolID As String = New GetUser().SchoolID
        Dim dai As New Utilities.Services.DataUtil
        ' ItemName is selected a second time under the name FeesItemID, so the rows carry that
        ' column with the item name as its value.
        Dim strsql As String = "select ItemName,Amount,ItemName as FeesItemID from myfinance.AdditionalStudentFees where StudentID='" & Replace(txtStudentID.Text, "'", "''") & "' and TermID='" & Replace(dopTerm.SelectedValue, "'", "''") & "' and SchoolID='" & schoolID & "' "
        Dim dt As DataTable = dai.fetchData(strsql, True)
        Utilities.FeesSetupManager.FeesSetupManager.feesItemsList = dt
        grd_list.DataSource = Utilities.FeesSetupManager.FeesSetupManager.feesItemsList
        grd_list.DataBind()
        txtTotalAmount.Text = Utilities.FeesSetupManager.FeesSetupManager.TotalAmount.ToString
        ' Existing items for this term switch the shared mode to Edit; having none sets it to Add.
        If dt.Rows.Count > 0 Then
            Utilities.FeesSetupManager.FeesSetupManager.Mode = Utilities.FeesSetupManager.FeesSetupManager.SaveMode.Edit
        Else : Utilities.FeesSetupManager.FeesSetupManager.Mode = Utilities.FeesSetupManager.FeesSetupManager.SaveMode.Add
        End If
    End Sub
#End Region

    Protected Sub btnGetFees_Click(ByVal sender As Object, ByVal e As EventArgs)
        fillList()
    End Sub
    Protected Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim schoolID As String = New GetUser().SchoolID
        Try
            Dim s As VelveRia.Classes.Data.School.Students = VelveRia.Classes.Data.School.Students.Get(txtStudentID.Text, schoolID)
            pnlDisplay.Visible = True
            pnlError.Visible = False
            txtName.Text = s.Surname & ", " & s.FirstName & " " & s.OtherName
            ' Find is disabled once a student is found; a failed lookup leaves it enabled and
            ' pnlDisplay as it was.
            btnFind.Enabled = False
        Catch
            pnlError.Visible = True
            lblError.Text = "StudentID could not be found"
        End Try

    End Sub
    Protected Sub dopSchYear_SelectedIndexChanged(sender As Object, e As EventArgs)
        loadTerms()
    End Sub
    Protected Sub grd_list_Delete(sender As Object, e As GridViewDeleteEventArgs)
        Dim keys As String = grd_list.DataKeys(e.RowIndex).Values(1).ToString
        Dim _sngItemAmount As Single
        Dim _sngTempAmount As Single
        Dim _sngNewAmount As Single
        ' The deleted row's amount, DataKeys Values(1), is taken off the shown total: 1200 less a
        ' 300 item gives 900. fillItems then sets the box again from TotalAmount.
        _sngItemAmount = Single.Parse(keys)
        _sngTempAmount = Single.Parse(txtTotalAmount.Text)
        _sngNewAmount = _sngTempAmount - _sngItemAmount
        txtTotalAmount.Text = Convert.ToString(_sngNewAmount)
        ' The index is the row's position on the current page of grd_list, with no page offset
        ' added.
        Utilities.FeesSetupManager.FeesSetupManager.RemoveFeesItem((e.RowIndex))
        fillItems()
    End Sub

    Protected Sub grd_list_Edit(sender As Object, e As GridViewEditEventArgs)
        Dim key As String = grd_list.DataKeys(e.NewEditIndex).Values(0).ToString
        Dim keys As String = grd_list.DataKeys(e.NewEditIndex).Values(1).ToString
        txtAmount.Text = keys
        ' Values(0) goes into the item name box; for rows loaded by getAddFees it holds the item
        ' name, through the FeesItemID alias.
        txtNewItem.Text = key
        Dim _sngItemAmount As Single
        Dim _sngTempAmount As Single
        Dim _sngNewAmount As Single
        _sngItemAmount = Single.Parse(keys)
        _sngTempAmount = Single.Parse(txtTotalAmount.Text)
        _sngNewAmount = _sngTempAmount - _sngItemAmount
        ' The item being edited is left out of the shown total until it is added again: a total of
        ' 1500 with a 400 item shows 1100.
        txtTotalAmount.Text = Convert.ToString(_sngNewAmount)
        ' As with the delete, the edit key is the row's position on the current page only.
        Utilities.FeesSetupManager.FeesSetupManager.FeesltemEditKey = (e.NewEditIndex)
    End Sub

    ''' <summary>
    ''' saveAdditionalFees takes no arguments, so the term and student are passed through
    ''' FeesSetupManager's shared TermID and StudentID before it runs. After a successful save the
    ''' mode becomes Edit, the same mode getAddFees sets once items exist.
    ''' </summary>
    Protected Sub btnApplyNew_Click(sender As Object, e As EventArgs)
        'StudentID
        Utilities.FeesSetupManager.FeesSetupManager.TermID = dopTerm.SelectedValue
        Utilities.FeesSetupManager.FeesSetupManager.StudentID = txtStudentID.Text

        If Utilities.FeesSetupManager.FeesSetupManager.saveAdditionalFees Then
            Utilities.FeesSetupManager.FeesSetupManager.Mode = Utilities.FeesSetupManager.FeesSetupManager.SaveMode.Edit
            Utilities.Alert.Show("Additional Fees Applied Successfully")
        Else
            Utilities.Alert.Show("Additional Fees could not be applied!")
        End If
    End Sub
End Class

' This page builds a list of additional fee items and applies it to every current student in a
' chosen group for a chosen term. The first load prepares FeesSetupManager's item setup in add
' mode and fills the school years. Choosing a year loads its terms, and choosing a group type
' fills the group list. Adding, editing and deleting items change the item list held on
' FeesSetupManager, and fillItems redraws the grid and total from it. Applying sets TermID once,
' then sets StudentID and calls saveAdditionalFees for each student, so both values must be set
' before each save.
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Partial Public Class myFinance_Students_GroupAdditionalBill
    Inherits BasePage

#Region "Controls"
    Protected hdnID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected lblPSchInfo As Label
    Protected Label3 As Label
    Protected dopGroupType As DropDownList
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected Label5 As Label
    Protected dopGroup As DropDownList
    Protected RequiredFieldValidator3 As RequiredFieldValidator
    Protected lbTitle As Label
    Protected dopSchYear As DropDownList
    Protected RequiredFieldValidator4 As RequiredFieldValidator
    Protected lblProg As Label
    Protected dopTerm As DropDownList
    Protected RequiredFieldValidator1 As RequiredFieldValidator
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
    Protected pnlDisplay As Panel
#End Region

#Region "Methods"
    ''' <summary>
    ''' The item columns and Add mode are set only on the first request, so postbacks keep the item
    ''' list built so far.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsPostBack Then
            Utilities.FeesSetupManager.FeesSetupManager.setFeesItemColumns()
            Utilities.FeesSetupManager.FeesSetupManager.Mode = Utilities.FeesSetupManager.FeesSetupManager.SaveMode.Add
            loadSchoolYear()
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid and the total box from FeesSetupManager's list, so the display matches the
    ''' list after each change.
    ''' </summary>
    Private Sub fillItems()
        grd_list.DataSource = Utilities.FeesSetupManager.FeesSetupManager.feesItemsList
        grd_list.DataBind()
        txtTotalAmount.Text = Utilities.FeesSetupManager.FeesSetupManager.TotalAmount.ToString()
    End Sub
    Private Sub clearItems()
        txtNewItem.Text = ""
        txtAmount.Text = ""
    End Sub
    ''' <summary>
    ''' Checking the item text and amount is left to addToFeeslist. If it throws, the error panel is
    ''' shown and clearItems is skipped, so the typed values stay for correction.
    ''' </summary>
    Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Utilities.FeesSetupManager.FeesSetupManager.addToFeeslist(txtNewItem.Text, txtAmount.Text)
            fillItems()
            clearItems()
        Catch
            pnlError.Visible = True
            lblError.Text = "Item could not be added! Please check the item and amount and try again"
        End Try
    End Sub

    Private Sub loadSchoolYear()
        Dim strSQL As String

        ' The school ID is wrapped in quotes as a string literal.
        strSQL = "Select YearID,AcademicYear from velveRia.SchoolYear where SchoolID = " & "'" & New GetUser().SchoolID & "'"
        Call New Utilities.Utils().PopulateCombos(dopSchYear, strSQL)
    End Sub
    Private Sub loadTerms()
        ' The list is cleared first so terms from the previously selected year do not remain.
        dopTerm.Items.Clear()
        Dim strSQL As String = ""
        ' Single quotes in the selected value are doubled so the value stays inside the SQL
        ' literal.
        strSQL = "select TermID,TermName from velveria.Term where YearID='" & Replace(dopSchYear.SelectedValue, "'", "''") & "'"
        Call New Utilities.Utils().PopulateCombos(dopTerm, strSQL)
    End Sub
    Private Sub fillList()

    End Sub
    Private Sub getAddFees()

    End Sub
#End Region

    Protected Sub dopSchYear_SelectedIndexChanged(sender As Object, e As EventArgs)
        loadTerms()
    End Sub

    ''' <summary>
    ''' The grid's second data key holds the item amount, which is subtracted from the shown total;
    ''' for example, 150 minus 40 gives 110. The row index is used as the list position, which
    ''' matches because the grid is bound directly to feesItemsList. fillItems then rewrites the
    ''' total from TotalAmount.
    ''' </summary>
    Protected Sub grd_list_Delete(sender As Object, e As GridViewDeleteEventArgs)
        Dim keys As String = grd_list.DataKeys(e.RowIndex).Values(1).ToString
        Dim _sngItemAmount As Single
        Dim _sngTempAmount As Single
        Dim _sngNewAmount As Single
        _sngItemAmount = Single.Parse(keys)
        ' Single.Parse throws if the total box is empty or not numeric, and this handler has no
        ' Try block.
        _sngTempAmount = Single.Parse(txtTotalAmount.Text)
        _sngNewAmount = _sngTempAmount - _sngItemAmount
        txtTotalAmount.Text = Convert.ToString(_sngNewAmount)
        Utilities.FeesSetupManager.FeesSetupManager.RemoveFeesItem((e.RowIndex))
        fillItems()
    End Sub

    ''' <summary>
    ''' Copies the item name (first key) and amount (second key) back into the input boxes. It takes
    ''' that amount off the shown total, so 150 with a 40 item becomes 110, and stores the row index
    ''' in FeesltemEditKey.
    ''' </summary>
    Protected Sub grd_list_Edit(sender As Object, e As GridViewEditEventArgs)
        Dim key As String = grd_list.DataKeys(e.NewEditIndex).Values(0).ToString
        Dim keys As String = grd_list.DataKeys(e.NewEditIndex).Values(1).ToString
        txtAmount.Text = keys
        txtNewItem.Text = key
        Dim _sngItemAmount As Single
        Dim _sngTempAmount As Single
        Dim _sngNewAmount As Single
        _sngItemAmount = Single.Parse(keys)
        _sngTempAmount = Single.Parse(txtTotalAmount.Text)
        _sngNewAmount = _sngTempAmount - _sngItemAmount
        txtTotalAmount.Text = Convert.ToString(_sngNewAmount)
        Utilities.FeesSetupManager.FeesSetupManager.FeesltemEditKey = (e.NewEditIndex)
    End Sub

    Protected Sub btnApplyNew_Click(sender As Object, e As EventArgs)
        ' Both a group and a term must be selected; otherwise the handler returns without any
        ' message.
        If String.IsNullOrEmpty(dopGroup.SelectedValue) = True OrElse String.IsNullOrEmpty(dopTerm.SelectedValue) = True Then
            Exit Sub
        End If
        Try
            ' TermID is set once for the whole run, while StudentID changes for each student
            ' before each save.
            Utilities.FeesSetupManager.FeesSetupManager.TermID = dopTerm.SelectedValue
            Dim dt As DataTable = getGroupstudents()
            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    'StudentID
                    Utilities.FeesSetupManager.FeesSetupManager.StudentID = dt.Rows(i).Item(0).ToString
                    ' The loop stops at the first failed save. Students saved before it keep their
                    ' fees, and later students are not processed.
                    If Not Utilities.FeesSetupManager.FeesSetupManager.saveAdditionalFees() Then
                        pnlError.Visible = True
                        lblError.Text = "Additional Fees could not be applied to student " & dt.Rows(i).Item(0).ToString
                        Exit Sub
                    End If
                Next
                Utilities.Alert.Show("Additional Fees Applied Successfully")
                ' The REFRESH header reloads the page after one second as a new, non-postback
                ' request.
                Response.AddHeader("REFRESH", "1, url='GroupAdditionalBill.aspx'")
            Else
                pnlError.Visible = True
                lblError.Text = "No current Student(s) could be found in the group selected"
            End If
        Catch
            pnlError.Visible = True
            lblError.Text = "Unexpected error occured! Please check and try again or contact the administrator"
        End Try
    End Sub

    ''' <summary>
    ''' Picks the filter column from the group type and matches it against the selected group,
    ''' limited to the user's school. If the type matches none of the five cases, strSQL stays empty
    ''' and is passed to fetchData unchanged.
    ''' </summary>
    Private Function getGroupstudents() As DataTable
        Dim oDai As New Utilities.Services.DataUtil
        Dim dtStudents As New DataTable
        Dim strSQL As String = ""
        Select Case dopGroupType.SelectedValue
            Case "Gender"
                strSQL = "select StudentID from velveria.CurrentStudents where Gender='" & Replace(dopGroup.SelectedValue, "'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "'"
            Case "Level"
                strSQL = "select StudentID from velveria.CurrentStudents where CategoryID='" & Replace(dopGroup.SelectedValue, "'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "'"
            Case "House"
                strSQL = "select StudentID from velveria.CurrentStudents where HouseID='" & Replace(dopGroup.SelectedValue, "'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "'"
            Case "Dormitory"
                strSQL = "select StudentID from velveria.CurrentStudents where DormID='" & Replace(dopGroup.SelectedValue, "'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "'"
            Case "Program"
                strSQL = "select StudentID from velveria.CurrentStudents where ProgramID='" & Replace(dopGroup.SelectedValue, "'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "'"
        End Select
        dtStudents = oDai.fetchData(strSQL, True)
        Return dtStudents
    End Function

    ''' <summary>
    ''' Refills the group list for the selected type. Gender uses fixed Male and Female entries, and
    ''' their text is used as the value matched against Gender in getGroupstudents.
    ''' </summary>
    Protected Sub dopGroupType_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The list is cleared so entries from the previous group type do not remain.
        dopGroup.Items.Clear()
        Dim strSQL As String = ""
        Select Case dopGroupType.SelectedValue
            Case "Gender"
                dopGroup.Items.Add("Male")
                dopGroup.Items.Add("Female")
            Case "Level"
                dopGroup.DataValueField = "CategoryID"
                dopGroup.DataTextField = "Description"
                strSQL = "Select CategoryID, Description from velveRia.ClassCategory Where SchoolID = '" & New GetUser().SchoolID & "'"
                Call New Utilities.Utils().PopulateCombos(dopGroup, strSQL)
            ' House and Dormitory share one list loaded from the Dormitory table, with DormID as
            ' the value.
            Case "House", "Dormitory"
                dopGroup.DataValueField = "DormID"
                dopGroup.DataTextField = "Dormitory"
                strSQL = "Select DormID, Dormitory from velveRia.Dormitory where SchoolID = '" & New GetUser().SchoolID & "'"
                Call New Utilities.Utils().PopulateCombos(dopGroup, strSQL)
            Case "Program"
                dopGroup.DataValueField = "ProgramID"
                dopGroup.DataTextField = "ProgramName"
                ' The display text joins the program name and code, for example "Science [SCI]",
                ' while ProgramID is the value used for filtering.
                strSQL = "Select ProgramName + ' [' + ProgramCode + ']' As ProgramName, ProgramID from velveRia.EduPrograms Where SchoolID = '" & New GetUser().SchoolID & "'"
                Call New Utilities.Utils().PopulateCombos(dopGroup, strSQL)
        End Select
    End Sub
End Class

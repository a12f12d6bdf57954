' Edits scholarship waiving rules, each linking a scholarship to a fees item with a waived
' percentage, all scoped to the user's school. loadCombo fills both dropdowns first so that
' getWaivingItem, which runs when a WaivingID is in the query string, can select the stored
' values. hdnExamTypeID holds the ID of the rule being edited. Save inserts with a generated ID
' when it is empty and updates when it is set, then refreshes the grid and resets the form. The
' grid lists only the rules of the scholarship selected in dopScholarship.
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Class myFinance_Setups_SchShipWaivings
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombo()
            Try
                Dim strwaivingID As String = Request.QueryString("WaivingID")
                Dim strSchoolID As String = (New Utilities.GetUser).SchoolID
                ' A rule is loaded only when both the query value and the school ID are non-empty.
                ' If the load fails, the error is reported and the page still renders.
                If Not strwaivingID Is Nothing AndAlso Not strSchoolID Is Nothing _
                     AndAlso strwaivingID.Length > 0 AndAlso strSchoolID.Length > 0 Then
                    getWaivingItem(strwaivingID, strSchoolID)
                End If
            Catch
                Utilities.Alert.Show("The selected waiving item could not be loaded.")
            End Try
        End If
    End Sub

    Private Sub loadCombo()

        ' Both dropdowns list only the current school's scholarships and fees items, keyed by
        ' their IDs.
        Dim strgrade = "select ScholarshipID,Name from velveria.Scholarships" _
                & " where SchoolID = '" & (New Utilities.GetUser).SchoolID & "'"
        Call (New Utilities.Utils).PopulateCombos(Me.dopScholarship, strgrade)

        strgrade = "select FeesItemID,ItemName from velveria.FeesItems" _
              & " where SchoolID = '" & (New Utilities.GetUser).SchoolID & "'"
        Call (New Utilities.Utils).PopulateCombos(Me.dopFeesItem, strgrade)

    End Sub

    Private Sub getWaivingItem(ByVal WaivingID As String, ByVal schoolID As String)
        Dim info As ScholarshipWaivingList = ScholarshipWaivingList.Get(WaivingID, schoolID)
        dopScholarship.SelectedValue = info.ScholarshipID
        dopFeesItem.SelectedValue = info.FeesItemID
        txtPercentage.Text = info.Percentage.ToString
        ' Storing the ID here switches the next save from Insert to Update.
        hdnExamTypeID.Value = WaivingID
    End Sub

#Region " Main functions "

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim info As New ScholarshipWaivingList
        Dim s As New Utilities.StringFunctions
        Dim schoolID = (New Utilities.GetUser).SchoolID

        If hdnExamTypeID.Value.Length > 0 Then
            info.WaivingID = hdnExamTypeID.Value
        Else
            ' New rules get an ID with the "SW" prefix, generated against the WaivingID column of
            ' ScholarshipWaivingList.
            Dim generator As New Utilities.GenerateID("SW", "", "ScholarshipWaivingList", "WaivingID", 3, 5)
            info.WaivingID = generator.getID(3, "velveria")
        End If
        info.SchoolID = schoolID
        info.ScholarshipID = dopScholarship.SelectedValue
        info.FeesItemID = dopFeesItem.SelectedValue
        ' Decimal.Parse uses the current culture and throws on empty or non-numeric text, so
        ' nothing is saved in that case.
        info.Percentage = Decimal.Parse(txtPercentage.Text)

        If hdnExamTypeID.Value.Length <= 0 Then
            info.Insert()
        Else
            info.Update()
        End If
        ' The grid is rebound for the scholarship that is still selected. clear resets the fees
        ' item and percentage but keeps the scholarship, so several items can be added to it one
        ' after another.
        Me.FillData(Me.dopScholarship.SelectedValue)

        clear()

    End Sub

    Private Sub FillData(ByVal ScholarshipID As String)
        ' Because of the inner joins, a rule whose scholarship or fees item row is missing is not
        ' listed.
        Dim strSQL As String = "select w.WaivingID,s.Name,f.ItemName,w.Percentage from velveria.ScholarshipWaivingList w " _
        & " inner join velveria.Scholarships s on s.ScholarshipID=w.ScholarshipID inner  join velveria.FeesItems f on f.FeesItemID=w.FeesItemID where w.ScholarshipID='" & ScholarshipID & "' and w.SchoolID='" & (New Utilities.GetUser).SchoolID & "'"
        Dim dbutil As New Utilities.Services.DataUtil
        Me.grdExamTypes.DataSource = dbutil.fetchData(strSQL, True)
        Me.grdExamTypes.DataBind()
    End Sub

    Private Sub clear()
        dopFeesItem.SelectedIndex = 0
        ' A new rule starts as a full 100 percent waiver.
        txtPercentage.Text = "100"
        hdnExamTypeID.Value = ""
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim schoolID As String = (New Utilities.GetUser).SchoolID
        Dim IDToFind As String = Me.grdExamTypes.DataKeys(e.RowIndex).Values(0).ToString()
        Dim info As ScholarshipWaivingList = ScholarshipWaivingList.Get(IDToFind, schoolID)
        ' If Delete throws, the user is told and the grid is still rebound, so it keeps showing
        ' the stored rules.
        Try
            info.Delete()
            If hdnExamTypeID.Value = IDToFind Then
                clear()
            End If
            FillData(Me.dopScholarship.SelectedValue)
        Catch
            Utilities.Alert.Show("The selected waiving item could not be deleted.")
            FillData(Me.dopScholarship.SelectedValue)
        End Try
    End Sub

    ''' <summary>
    ''' Changing the scholarship only rebinds the grid. An edit in progress keeps its hidden ID and
    ''' its fields.
    ''' </summary>
    Protected Sub dopScholarship_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData(Me.dopScholarship.SelectedValue)
    End Sub

    Protected Sub grd_OnRow(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs)
        ' General behaviour 

        If e.Row.RowType = DataControlRowType.DataRow Then
            e.Row.Attributes.Add("onmouseover", "this.originalstyle=this.style.backgroundColor;this.style.backgroundColor='#EEFFAA'")
            e.Row.Attributes.Add("onmouseout", "this.style.backgroundColor=this.originalstyle;")
        End If
    End Sub

#End Region

End Class

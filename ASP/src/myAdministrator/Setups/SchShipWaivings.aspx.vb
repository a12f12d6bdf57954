' Maintains the current school's waiving rules, each tying a scholarship to a fees item with a
' percentage. Page_Load fills both drop-downs from the school's scholarships and fees items. It
' then loads the record named by the WaivingID query string into the form. The hidden field
' hdnExamTypeID holds the ID of the record being edited: when it is non-empty, saving updates that
' record, and when it is empty, saving generates a new ID and inserts. After a save or delete,
' FillData rebinds the grid with the waivings of the scholarship now selected in dopScholarship.
Imports VelveRia.Classes
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Partial Class myAdministrator_Setups_SchShipWaivings
    Inherits Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' loadCombo runs before getWaivingItem so the drop-downs already hold items when their
        ' selected values are set.
        If Not IsPostBack Then
            loadCombo()
            Try
                Dim waivingID As String = Request.QueryString("WaivingID")
                Dim schoolID As String = New Utilities.GetUser().SchoolID
                ' The form stays blank for adding unless both the school ID and WaivingID are
                ' present and non-empty.
                If Not schoolID Is Nothing AndAlso Not waivingID Is Nothing Then
                    If schoolID.Length > 0 AndAlso waivingID.Length > 0 Then getWaivingItem(waivingID, schoolID)
                End If
            Catch ex As Exception
                ' Any failure inside getWaivingItem lands here. An example is the Get call
                ' throwing, or a drop-down rejecting a value not in its list.
                Utilities.Alert.Show("Unable to load the selected item.")
            End Try
        End If
    End Sub

    Private Sub loadCombo()
        Dim sql As String
        sql = "select ScholarshipID,Name from velveria.Scholarships where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Utils
        util.PopulateCombos(dopScholarship, sql)

        sql = "select FeesItemID,ItemName from velveria.FeesItems where SchoolID = '" & New Utilities.GetUser().SchoolID & "'"
        util.PopulateCombos(dopFeesItem, sql)
    End Sub

    Private Sub getWaivingItem(ByVal WaivingID As String, ByVal schoolID As String)
        Dim sc As Data.School.ScholarshipWaivingList = Data.School.ScholarshipWaivingList.Get(WaivingID, schoolID)

        dopScholarship.SelectedValue = sc.ScholarshipID
        dopFeesItem.SelectedValue = sc.FeesItemID
        txtPercentage.Text = sc.Percentage.ToString
        ' Storing the ID here switches the form to edit mode for the next save.
        hdnExamTypeID.Value = WaivingID
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sw As New Data.School.ScholarshipWaivingList
        Dim sf As New Utilities.StringFunctions
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        ' The same emptiness test is used again before Insert or Update, so the two tests must
        ' stay in step.
        If hdnExamTypeID.Value.Length > 0 Then
            sw.WaivingID = hdnExamTypeID.Value
        Else
            Dim genID As New Utilities.GenerateID("SW", "", "ScholarshipWaivingList", "WaivingID", 3, 5)
            sw.WaivingID = genID.getID(3, "velveria")
        End If
        sw.SchoolID = schoolID
        sw.ScholarshipID = dopScholarship.SelectedValue
        sw.FeesItemID = dopFeesItem.SelectedValue
        ' Decimal.Parse throws on empty or non-numeric text, and nothing here catches it. For
        ' example, "12.5" becomes 12.5.
        sw.Percentage = Decimal.Parse(txtPercentage.Text)

        If hdnExamTypeID.Value.Length <= 0 Then
            sw.Insert()
        Else
            sw.Update()
        End If

        ' clear leaves the scholarship selection alone, so after a save the grid keeps showing the
        ' scholarship just worked on.
        FillData(dopScholarship.SelectedValue)
        clear()
    End Sub

    Private Sub FillData(ByVal ScholarshipID As String)
        ' Quotes in ScholarshipID are doubled, so O'B becomes O''B. The inner joins leave out
        ' waivings whose scholarship or fees item row is absent.
        Dim sql As String = "select w.WaivingID,s.Name,f.ItemName,w.Percentage from " _
                            & "velveria.ScholarshipWaivingList w " _
                            & " inner join velveria.Scholarships s on s.ScholarshipID=w.ScholarshipID " _
                            & "inner  join velveria.FeesItems f on f.FeesItemID=w.FeesItemID where w.ScholarshipID='" & ScholarshipID.Replace("'", "''") & "' and w.SchoolID='" & New Utilities.GetUser().SchoolID & "'"
        Dim util As New Utilities.Services.DataUtil
        Dim sdr As DataTable = util.fetchData(sql, True)
        grdExamTypes.DataSource = sdr
        grdExamTypes.DataBind()
    End Sub

    Private Sub clear()
        dopFeesItem.SelectedIndex = 0
        txtPercentage.Text = "100"
        hdnExamTypeID.Value = ""
    End Sub

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs)
        Dim schoolID As String = New Utilities.GetUser().SchoolID
        ' The first data key of the row is the WaivingID, and the record is reloaded scoped to the
        ' user's school.
        Dim WaivingID As String = grdExamTypes.DataKeys(e.RowIndex).Values(0).ToString
        Dim item As Data.School.ScholarshipWaivingList = Data.School.ScholarshipWaivingList.Get(WaivingID, schoolID)
        Try
            item.Delete()
            ' If the deleted row was open in the form, the form is cleared so a later save does
            ' not update a deleted record.
            If hdnExamTypeID.Value = WaivingID Then
                clear()
            End If
            FillData(dopScholarship.SelectedValue)
        Catch
            Utilities.Alert.Show("Unable to delete the selected item.")
            ' The grid is rebound on failure too.
            FillData(dopScholarship.SelectedValue)
        End Try
    End Sub

    Protected Sub dopScholarship_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        FillData(dopScholarship.SelectedValue)
    End Sub

End Class

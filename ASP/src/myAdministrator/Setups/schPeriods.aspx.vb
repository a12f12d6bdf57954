' Maintains a school's academic years, where only one year should be marked current. On first load
' the grid of this school's years is bound, the year box gets a default span from the current
' calendar year, and an ID in the query string loads that year into the form. Save relies on the
' hidden ID field: an empty field means a new year, which gets a generated ID and is inserted only
' if yearExists finds no year with the same text. A filled field means an update. Before either,
' resetRemarks clears the current flag across the school when the saved year is marked current.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia


Partial Class myAdministrator_Setups_schPeriods
    Inherits Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            fillData()
            ' Set after fillData and before getDetail, so a year loaded from the query string
            ' overwrites this default.
            txtYear.Text = getCurrentYear()
            Try
                ' With no ID, or an empty one, getDetail is skipped.
                Dim ID As String = Request.QueryString("ID")
                If ID IsNot Nothing AndAlso ID.Length > 0 Then
                    getDetail(ID)
                End If
            Catch
            End Try
            txtAbbr.Focus()
        End If
    End Sub

    Private Sub getDetail(ByVal ID As String)
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID
        ' Takes the school ID first and the record ID second, unlike GradingSystem.Get.
        Dim yearInfo As Classes.Data.School.SchoolYear = Classes.Data.School.SchoolYear.Get(SchoolID, ID)
        ' Any exception while copying the fields is swallowed, so the form can end up only partly
        ' filled.
        Try
            txtYear.Text = yearInfo.AcademicYear
            txtAbbr.Text = yearInfo.Abbrev
            ' Boolean.ToString gives "True" or "False", and it is lowered before matching the
            ' radio list's values.
            radisCurrent.SelectedValue = yearInfo.IsCurrent.ToString().ToLower()
            hdnID.Value = yearInfo.YearID
        Catch
        End Try
    End Sub

    Protected Sub addNewTerm_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs)
        ' Integer.Parse throws on empty or non-numeric text. The clear method resets the box to
        ' "3", so one click then shows "4".
        Dim periods As Integer = Integer.Parse(txtPeriods.Text)
        periods += 1
        txtPeriods.Text = periods.ToString()
    End Sub

    Private Sub fillData()
        Dim schYear As New Classes.Data.School.SchoolYear
        schYear.SchoolID = (New Classes.Utilities.GetUser()).SchoolID
        grd.DataSource = Classes.Data.School.SchoolYear.Search(schYear)
        grd.DataBind()
    End Sub

    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim sch As New Classes.Data.School.SchoolYear
        sch.SchoolID = (New Classes.Utilities.GetUser()).SchoolID
        Dim str As New Classes.Utilities.StringFunctions
        If hdnID.Value.Length > 0 Then
            sch.YearID = hdnID.Value
        Else
            Dim genID As New Classes.Utilities.GenerateID("ACY", "", "SchoolYear", "YearID", 4, 3)
            sch.YearID = genID.getID(3, "velveria")
        End If
        ' Clears the current flag on this school's other years, so the year saved here becomes the
        ' only current one. A new year whose text this school already has is not saved below, so the
        ' school's current year is then left as it is.
        If Convert.ToBoolean(radisCurrent.SelectedValue) AndAlso (hdnID.Value.Length > 0 OrElse Not yearExists(txtYear.Text.Trim())) Then
            resetRemarks(sch.SchoolID)
        End If
        sch.AcademicYear = txtYear.Text.Trim()
        sch.Abbrev = str.Title(txtAbbr.Text)
        sch.IsCurrent = Convert.ToBoolean(radisCurrent.SelectedValue)
        If hdnID.Value.Length <= 0 Then
            ' Only new records are checked. Any year of this school with the same text blocks the
            ' insert, while updates skip the check.
            If Not yearExists(sch.AcademicYear) Then
                sch.Insert()
                Classes.Utilities.Alert.Show("Saved Successfully")
                clear()
            Else
                Classes.Utilities.Alert.Show("School Year already exists, Add Term instead")
            End If
        Else
            sch.Update()
            Classes.Utilities.Alert.Show("Saved Successfully")
            clear()
        End If
        ' The grid is rebound in every branch. A blocked insert does not clear the form, so the
        ' user's entry stays for correction.
        fillData()
    End Sub

    ''' <summary>
    ''' Sets IsCurrent to false on each current year of the school, including the one being updated.
    ''' The following Update or Insert then stores the form's flag, which leaves a single current
    ''' year.
    ''' </summary>
    Private Sub resetRemarks(ByVal SchoolID As String)
        Dim dataUtil As New Classes.Utilities.Services.DataUtil
        ' Single quotes in the school ID are doubled so the value stays inside the SQL string
        ' literal.
        Dim SQL As String = "UPDATE velveria.SchoolYear set IsCurrent='false' where IsCurrent='true' and SchoolID='" & Replace(SchoolID, "'", "''") & "'"
        dataUtil.CustomUpdate(SQL)
    End Sub

    ''' <summary>
    ''' Returns true when Search with this school and year text returns any row, and false on an
    ''' empty result.
    ''' </summary>
    Private Function yearExists(ByVal year As String) As Boolean
        Dim sch As New Classes.Data.School.SchoolYear
        sch.SchoolID = (New Classes.Utilities.GetUser()).SchoolID
        sch.AcademicYear = year
        Dim years As Classes.Data.School.SchoolYear() = Classes.Data.School.SchoolYear.Search(sch)
        If years.Length > 0 Then
            Return True
        End If
        Return False
    End Function

    Protected Sub grd_Delete(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewDeleteEventArgs)
        Dim SchoolID As String = (New Classes.Utilities.GetUser()).SchoolID
        Dim sID As String = grd.DataKeys(e.RowIndex).Values(0).ToString()
        Dim entry As Classes.Data.School.SchoolYear = Classes.Data.School.SchoolYear.Get(SchoolID, sID)
        ' A failure in Delete or in rebinding is swallowed, so the grid keeps showing what it
        ' showed before.
        Try
            entry.Delete()
            If hdnID.Value = sID Then
                clear()
            End If
            fillData()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Builds a span of the calendar year and the next, such as "2030-2031" for a date in 2030,
    ''' whatever the month.
    ''' </summary>
    Private Function getCurrentYear() As String
        Dim current As DateTime = DateTime.Now
        Dim yr As Integer = current.Year
        Return yr.ToString() & "-" & (yr + 1).ToString()
    End Function

    Private Sub clear()
        hdnID.Value = ""
        txtAbbr.Text = ""
        ' Restores the default term count that addNewTerm_Click counts up from.
        txtPeriods.Text = "3"
        txtYear.Text = getCurrentYear()
        txtAbbr.Focus()
    End Sub
End Class

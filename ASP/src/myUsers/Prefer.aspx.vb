' Lets the current user view and save report preferences: a report format list and three ordering
' choices. On the first request, loadCombo fills dopReport from the ReportFormat table, and only
' then does getDefault select the user's stored values, since a list must hold items before a
' value can be selected. Saving tries to load and update the user's UserPrefer record, falls back
' to inserting a new one, and then returns to Session("Prev").
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data

Partial Class myUsers_Prefer
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' On postbacks the lists are not reloaded, so the user's current selections are what
        ' btnPrefer_Click reads.
        If Page.IsPostBack = False Then
            loadCombo()
            getDefault()
        End If

    End Sub

    Protected Sub btnPrefer_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim sUser As String
        Dim res As VelveRia.Classes.Data.School.UserPrefer
        Dim insert As VelveRia.Classes.Data.School.UserPrefer

        sUser = (New GetUser).GetCurrent
        ' Any exception from Get, the assignments, Update or the alert, such as a user with no
        ' stored preferences, sends control to the insert path below.
        Try
            res = VelveRia.Classes.Data.School.UserPrefer.Get(sUser)
            res.ReportIn = Me.dopReport.SelectedValue
            res.OrderNames = Me.radOrderNames.SelectedValue
            res.OrderCourses = Me.radCourseOrd.SelectedValue
            res.OrderLecturers = Me.radLectOrd.SelectedValue
            res.Update()
            Alert.Show("Report Format Preference Saved")
        Catch
            insert = New VelveRia.Classes.Data.School.UserPrefer
            insert.UserID = sUser
            insert.ReportIn = Me.dopReport.SelectedValue
            insert.OrderNames = Me.radOrderNames.SelectedValue
            insert.OrderCourses = Me.radCourseOrd.SelectedValue
            insert.OrderLecturers = Me.radLectOrd.SelectedValue
            ' If the insert fails, a message is shown and the page stays open without redirecting.
            Try
                insert.Insert()
                Alert.Show("Report Format Preference Saved")
            Catch
                Alert.Show("Report Format Preference Not Saved")
                Exit Sub
            End Try
        End Try

        Dim prev As String
        ' Session("Prev") holds the return URL. If it is missing, the page stays.
        If Me.Session("Prev") Is Nothing Then Return
        prev = Me.Session("Prev").ToString
        Response.Redirect(prev)

    End Sub
    Private Sub loadCombo()
        Dim sSQL As String
        sSQL = "Select [Format], Descr from velveRia.ReportFormat Order By ID"
        Call (New Utils).PopulateCombos(Me.dopReport, sSQL)
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim prev As String
        If Me.Session("Prev") Is Nothing Then Return
        prev = Me.Session("Prev").ToString
        Response.Redirect(prev)

    End Sub
    ''' <summary>
    ''' Errors are swallowed here. A user with no stored record, or a stored value missing from a
    ''' list, leaves the controls at their defaults, and any assignment after the failing one is
    ''' skipped.
    ''' </summary>
    Private Sub getDefault()
        Try
            Dim sUser As String
            Dim dt As VelveRia.Classes.Data.School.UserPrefer
            sUser = (New GetUser).GetCurrent
            dt = VelveRia.Classes.Data.School.UserPrefer.Get(sUser)
            Me.dopReport.SelectedValue = dt.ReportIn
            Me.radOrderNames.SelectedValue = dt.OrderNames
            Me.radLectOrd.SelectedValue = dt.OrderLecturers
            Me.radCourseOrd.SelectedValue = dt.OrderCourses
        Catch
        End Try
    End Sub

End Class

' Lets a cashier choose report filters (year, term, class, boarding status, gender, student, date
' range, payment type) and open one of many fee and payment reports using those filters. On the
' first request it fills the year, class and payment-type lists for the logged-in user's school,
' selects the current year, and then fills the terms for that year. Changing the year refills the
' terms. Each report link collects the non-empty filters through getqString into "Key=value" pairs
' and passes them, with a report name, to Alert.ShowReport. Some links first require year,
' boarding status and class, or both dates. Typing a student ID preselects that student's class
' and boarding status.
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes

Partial Public Class myCashier_Reports_Default
    Inherits BasePage
    Implements IRequiresSessionState
    ''' <summary>
    ''' The lists are filled only on the first request, so a postback from a report link does not
    ''' rebuild them and wipe out the user's selections.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not IsPostBack) Then
            loadCombos()
        End If
    End Sub
    ''' <summary>
    ''' Every query is limited to the current user's school. The year list puts the current year
    ''' first. The order of steps matters: the year list must be filled before the current year is
    ''' selected, and the selection must be made before fillTerm reads it.
    ''' </summary>
    Private Sub loadCombos()
        Dim strSQLYear As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & (New GetUser).SchoolID & "' " _
        & "ORDER BY IsCurrent DESC"


        Dim strSQLClass As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim strSQL As String = "select TypeID,Type from velveria.PaymentTypes Where SchoolID = '" & (New GetUser).SchoolID & "'"
        Dim utils As New Utils
        utils.PopulateCombos(Me.dopAccYear, strSQLYear)
        utils.PopulateCombos(Me.dopClass, strSQLClass)
        utils.PopulateCombos(Me.dopPaymentType, strSQL)
        ' Runs before fillTerm, because fillTerm builds its query from dopAccYear.SelectedValue.
        setCurrentAccYear()
        fillTerm()
    End Sub
    Private Sub fillTerm()
        ' Single quotes in the selected year are doubled so the value stays inside its quoted
        ' literal. Terms are ordered with the current one first. If no year is selected, the
        ' filter is an empty string.
        Dim strSQL As String = " Select TermID,TermName from velveria.Term where YearID='" & dopAccYear.SelectedValue.Replace("'", "''") & "' " _
        & "and SchoolID = '" & (New GetUser).SchoolID & "' order by IsCurrent DESC"
        Dim utils As New Utils
        utils.PopulateCombos(dopTerm, strSQL)
    End Sub
    ''' <summary>
    ''' Setting SelectedValue to a value missing from the list throws. The empty Catch then leaves
    ''' the list's default selection, which is the first row and the current year by the query's
    ''' ordering.
    ''' </summary>
    Private Sub setCurrentAccYear()
        Try
            Me.dopAccYear.SelectedValue = New school(New GetUser().SchoolID).getCurrentAccYear
        Catch : End Try
    End Sub
    ''' <summary>
    ''' Keeps the term list in step with the newly chosen year, so a term from another year cannot
    ''' be sent with it.
    ''' </summary>
    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
    End Sub

    Protected Sub LinkButton3_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("CurrentBalance", getqString(False))
    End Sub
    ''' <summary>
    ''' Each filter that is not Nothing adds "&amp;Key=value". Split on '&amp;' with
    ''' RemoveEmptyEntries then drops the leading empty piece and returns bare pairs. Example:
    ''' Gender "M", YearID "5" and classReport True give
    ''' "&amp;Gender=M&amp;YearID=5&amp;ClassReport=yes", which becomes
    ''' {"Gender=M","YearID=5","ClassReport=yes"}. With no filters and False, the result is an empty
    ''' array. Values are not encoded, so a value containing '&amp;' would be split into separate
    ''' entries.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim qs As String = ""
        If (Not String.IsNullOrEmpty(Gender)) Then
            qs += "&Gender=" & Gender
        End If
        If (Not String.IsNullOrEmpty(AcademicYear)) Then
            qs += "&YearID=" & AcademicYear
        End If
        If (Not String.IsNullOrEmpty(Term)) Then
            qs += "&TermID=" & Term
        End If
        If (Not String.IsNullOrEmpty(DayBoarding)) Then
            qs += "&Boarding=" & DayBoarding
        End If
        If (Not String.IsNullOrEmpty([Class])) Then
            qs += "&ClassID=" & [Class]
        End If
        If (Not String.IsNullOrEmpty(StudentID)) Then
            qs += "&StudentID=" & StudentID
        End If
        If (Not String.IsNullOrEmpty(DateFrom)) Then
            qs += "&DateFrom=" & DateFrom
        End If
        If (Not String.IsNullOrEmpty(DateTo)) Then
            qs += "&DateTo=" & DateTo
        End If
        If (Not String.IsNullOrEmpty(OtherPayment)) Then
            qs += "&PaymentTypeID=" & OtherPayment
        End If
        If classReport Then
            qs += "&ClassReport=yes"
        End If
        Return qs.Split("&".ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
    End Function
    ''' <summary>
    ''' This property and the ones that follow turn an empty selection or empty text into Nothing.
    ''' getqString can then leave that key out entirely instead of sending "Key=".
    ''' </summary>
    Private ReadOnly Property Gender() As String
        Get
            If (String.IsNullOrEmpty(dopGender.SelectedValue)) Then
                Return Nothing
            Else
                Return dopGender.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property AcademicYear() As String
        Get
            If (String.IsNullOrEmpty(dopAccYear.SelectedValue)) Then
                Return Nothing
            Else
                Return dopAccYear.SelectedValue
            End If

        End Get
    End Property
    Private ReadOnly Property Term() As String
        Get
            If (String.IsNullOrEmpty(dopTerm.SelectedValue)) Then
                Return Nothing
            Else
                Return dopTerm.SelectedValue
            End If

        End Get
    End Property
    Private ReadOnly Property DayBoarding() As String
        Get
            If (String.IsNullOrEmpty(dopDayBoarding.SelectedValue)) Then
                Return Nothing
            Else
                Return dopDayBoarding.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property [Class]() As String
        Get
            If (String.IsNullOrEmpty(dopClass.SelectedValue)) Then
                Return Nothing
            Else
                Return dopClass.SelectedValue
            End If
        End Get
    End Property
    Private ReadOnly Property StudentID() As String
        Get
            If (String.IsNullOrEmpty(txtStudentID.Text)) Then
                Return Nothing
            Else
                Return txtStudentID.Text
            End If
        End Get
    End Property
    ''' <summary>
    ''' Any exception while reading or converting the picker value is treated as "no date". Callers,
    ''' including the range checks below, therefore only ever see Nothing or a non-empty string.
    ''' </summary>
    Private ReadOnly Property DateFrom() As String
        Get
            Try
                If (String.IsNullOrEmpty(dbpFrom.SelectedValue.ToString())) Then
                    Return Nothing
                Else
                    Return dbpFrom.SelectedValue.ToString()
                End If
            Catch : Return Nothing : End Try
        End Get
    End Property
    ''' <summary>
    ''' Same handling as DateFrom, for the end of the range.
    ''' </summary>
    Private ReadOnly Property DateTo() As String
        Get
            Try
                If (String.IsNullOrEmpty(dbpTo.SelectedValue.ToString())) Then
                    Return Nothing
                Else
                    Return dbpTo.SelectedValue.ToString()
                End If
            Catch : Return Nothing : End Try
        End Get
    End Property
    Private ReadOnly Property OtherPayment() As String
        Get
            If (String.IsNullOrEmpty(dopPaymentType.SelectedValue)) Then
                Return Nothing
            Else
                Return dopPaymentType.SelectedValue
            End If
        End Get
    End Property
    ''' <summary>
    ''' Opens the same CurrentBalance report, with the same filters, as LinkButton3.
    ''' </summary>
    Protected Sub LinkButton5_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("CurrentBalance", getqString(False))
    End Sub

    ''' <summary>
    ''' Despite its name, this link opens the Debtors report with the current filters, just as
    ''' lbtnClassLstrpt does.
    ''' </summary>
    Protected Sub lbtnSchAdmisionList_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("Debtors", getqString(False))
    End Sub

    ''' <summary>
    ''' Opens the FullPayment report, as lbtnClassTermnalRpt does, without the class-report flag.
    ''' </summary>
    Protected Sub lbtnSchClassList_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("FullPayment", getqString(False))
    End Sub
    
    Protected Sub lbtnClassLstrpt_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("Debtors", getqString(False))
    End Sub

    Protected Sub lbtnClassTermnalRpt_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("FullPayment", getqString(False))
    End Sub

    Protected Sub LinkButton6_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("OldDebtors", getqString(False))
    End Sub

    Protected Sub ltbnStdFinStatement_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("FinancialStatus", getqString(False))
    End Sub

    Protected Sub lbtnstdPmnts_Click(ByVal sender As Object, ByVal e As EventArgs)

        Utilities.Alert.ShowReport("Payments", getqString(False))
    End Sub

    ''' <summary>
    ''' The checks run in order: year, then boarding status, then class. The first blank one shows a
    ''' single alert, moves focus to that control and stops, so the user fixes one field per click.
    ''' Term is not required.
    ''' </summary>
    Protected Sub lbtnstdBill_Click(ByVal sender As Object, ByVal e As EventArgs)
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        ElseIf String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Boarding Status Cannot be blank!")
            dopDayBoarding.Focus()
            Exit Sub
        ElseIf String.IsNullOrEmpty(dopClass.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Class Cannot be blank!")
            dopClass.Focus()
            Exit Sub
        End If
        Utilities.Alert.ShowReport("StdBill", getqString(False))
    End Sub
    ''' <summary>
    ''' The report name alone selects today's data; the date pickers are still sent if they are set.
    ''' </summary>
    Protected Sub lbtnTodayFeesDetails_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("TodayFeesPayments", getqString(False))
    End Sub



    Protected Sub lbtntodayPmtSum_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("TodayCombinedPayments", getqString(False))
    End Sub
    Protected Sub lbtnTodayPmtDetails_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("TodayOtherPayments", getqString(False))
    End Sub
    ''' <summary>
    ''' Both ends of the date range must be set before this report runs, and DateFrom is checked
    ''' first. The order of the two dates is not compared here.
    ''' </summary>
    Protected Sub lbtnPmtSum_Click(ByVal sender As Object, ByVal e As EventArgs)
        If String.IsNullOrEmpty(Me.DateFrom) Then
            Utilities.Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Utilities.Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Utilities.Alert.ShowReport("AllCombinedPayments", getqString(False))
    End Sub
    ''' <summary>
    ''' Same date-range requirement as the combined-payments report.
    ''' </summary>
    Protected Sub lbtnFessDetails_Click(ByVal sender As Object, ByVal e As EventArgs)
        If String.IsNullOrEmpty(Me.DateFrom) Then
            Utilities.Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Utilities.Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Utilities.Alert.ShowReport("AllFeesPayments", getqString(False))
    End Sub
    ''' <summary>
    ''' Same date-range requirement, for the other-payments report.
    ''' </summary>
    Protected Sub lbtnPmtDetails_Click(ByVal sender As Object, ByVal e As EventArgs)
        If String.IsNullOrEmpty(Me.DateFrom) Then
            Utilities.Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Utilities.Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Utilities.Alert.ShowReport("AllOtherPayments", getqString(False))
    End Sub

    ''' <summary>
    ''' Applies the same required-field checks as lbtnstdBill and opens the same StdBill report. The
    ''' difference is that it passes True, which adds ClassReport=yes.
    ''' </summary>
    Protected Sub lbtnAllTerminalRpt_Click(ByVal sender As Object, ByVal e As EventArgs)
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        ElseIf String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Boarding Status Cannot be blank!")
            dopDayBoarding.Focus()
            Exit Sub
        ElseIf String.IsNullOrEmpty(dopClass.SelectedValue) Then
            VelveRia.Classes.Utilities.Alert.Show("Class Cannot be blank!")
            dopClass.Focus()
            Exit Sub
        End If
        Utilities.Alert.ShowReport("StdBill", getqString(True))
    End Sub

    ''' <summary>
    ''' Sends the class-report flag without requiring any filter.
    ''' </summary>
    Protected Sub lbtnPermitedStd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("PermittedStd", getqString(True))
    End Sub

    Protected Sub lbtnNotPermitedstd_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("NotPermittedStd", getqString(True))
    End Sub

    ''' <summary>
    ''' This link and lbtnAllPermit open the Permit report with identical parameters, so they differ
    ''' only in which filters the user has set.
    ''' </summary>
    Protected Sub lbtnStdPermit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("Permit", getqString(True))
    End Sub

    Protected Sub lbtnAllPermit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Utilities.Alert.ShowReport("Permit", getqString(True))
    End Sub

    ''' <summary>
    ''' Searches the student's class records by school, the typed student ID and the selected term.
    ''' Only the first match is used. Its ClassID becomes the class selection, and its DormID picks
    ''' the boarding entry: index 2 when a dorm is set, otherwise index 1. This depends on the order
    ''' of items in dopDayBoarding. When nothing matches, both lists go back to index 0, so a stale
    ''' class or boarding choice is not left behind for the reports.
    ''' </summary>
    Protected Sub txtStudentID_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As New VelveRia.Classes.Data.School.StudentClasses
        s.SchoolID = (New GetUser).SchoolID
        s.StudentID = txtStudentID.Text
        s.TermID = dopTerm.SelectedValue
        Dim search() As VelveRia.Classes.Data.School.StudentClasses = VelveRia.Classes.Data.School.StudentClasses.Search(s)
        If search.Length > 0 Then
            dopClass.SelectedValue = search(0).ClassID
            If Not String.IsNullOrEmpty(search(0).DormID) Then
                dopDayBoarding.SelectedIndex = 2
            Else
                dopDayBoarding.SelectedIndex = 1
            End If
        Else
            dopClass.SelectedIndex = 0
            dopDayBoarding.SelectedIndex = 0
        End If
    End Sub
End Class

' Backs a finance reports page: it fills filter drop-downs for the signed-in user's school and
' opens named reports with whatever filters are chosen. On first load it fills the year, class and
' payment-type lists, selects the school's current year, and then loads that year's terms;
' changing the year reloads the terms. Every report button gathers the non-empty filters through
' the read-only properties into key=value strings via getqString and passes them, with a report
' name, to Alert.ShowReport. Some buttons first require year, boarding status and class, or both
' dates, and stop with a message when one is missing. Typing a student ID fills in the class and
' boarding status from that student's record for the selected term.
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Utilities

Partial Class myFinance_Reports_Default
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Combos are filled only on the first request; refilling them on postback would reset the
        ' user's selections before the click handlers read them.
        If Not IsPostBack Then
            loadCombos()
        End If
    End Sub

    Private Sub loadCombos()
        ' Single quotes in the school ID are doubled before it is spliced into the SQL literal.
        ' Years come back with the current year first, so before any explicit selection the
        ' current year is the default.
        Dim sq As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "' ORDER BY IsCurrent DESC"
        Dim sql As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "' Order By sortIndex"
        Dim sql2 As String = "select TypeID,Type from velveria.PaymentTypes Where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim u As New Utils
        u.PopulateCombos(dopAccYear, sq)
        u.PopulateCombos(dopClass, sql)
        u.PopulateCombos(dopPaymentType, sql2)
        ' The order matters: the year list must be filled and its selection set before fillTerm,
        ' because fillTerm filters terms by dopAccYear.SelectedValue.
        setCurrentAccYear()
        fillTerm()
    End Sub

    Private Sub fillTerm()

        ' Lists terms only for the selected year and the user's school, current term first. An
        ' empty year selection matches no terms.
        Dim sql As String = " Select TermID,TermName from velveria.Term where YearID='" & Replace(dopAccYear.SelectedValue, "'", "''") & "' and SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "' order by IsCurrent DESC"
        Dim u As New Utils
        u.PopulateCombos(dopTerm, sql)
    End Sub

    Private Sub setCurrentAccYear()
        ' Any failure, including a current year that is not among the listed items, is swallowed,
        ' and the combo keeps the selection it already had.
        Try
            Dim currentYear As String = New VelveRia.Classes.Utilities.school(New VelveRia.Classes.Utilities.GetUser().SchoolID).getCurrentAccYear()
            dopAccYear.SelectedValue = currentYear
        Catch : End Try
    End Sub

    Protected Sub dopAccYear_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Terms depend on the year, so the term list is rebuilt whenever the year changes.
        fillTerm()
    End Sub

    Protected Sub LinkButton3_Click(sender As Object, e As EventArgs)
        Dim qStr() As String = getqString(False)
        Alert.ShowReport("CurrentBalance", qStr)
    End Sub

#Region "Class Report Params"
    ''' <summary>
    ''' Each filter with a value adds "&amp;Key=Value" in a fixed order. Splitting on '&amp;' and
    ''' dropping empty entries then gives one "Key=Value" string per filter. For example, Gender
    ''' "M", ClassID "3" and classReport True build
    ''' "&amp;Gender=M&amp;ClassID=3&amp;ClassReport=yes", which becomes
    ''' {"Gender=M","ClassID=3","ClassReport=yes"}. With nothing selected and classReport False, the
    ''' array is empty.
    ''' </summary>
    Private Function getqString(classReport As Boolean) As String()
        Dim qStr As String = ""

        If Not String.IsNullOrEmpty(Gender) Then
            qStr += "&Gender=" & Gender
        End If

        If Not String.IsNullOrEmpty(AcademicYear) Then
            qStr += "&YearID=" & AcademicYear
        End If

        If Not String.IsNullOrEmpty(Term) Then
            qStr += "&TermID=" & Term
        End If

        If Not String.IsNullOrEmpty(DayBoarding) Then
            qStr += "&Boarding=" & DayBoarding
        End If

        If Not String.IsNullOrEmpty([Class]) Then
            qStr += "&ClassID=" & [Class]
        End If

        If Not String.IsNullOrEmpty(StudentID) Then
            qStr += "&StudentID=" & StudentID
        End If

        If Not String.IsNullOrEmpty(DateFrom) Then
            qStr += "&DateFrom=" & DateFrom
        End If

        If Not String.IsNullOrEmpty(DateTo) Then
            qStr += "&DateTo=" & DateTo
        End If

        If Not String.IsNullOrEmpty(OtherPayment) Then
            qStr += "&PaymentTypeID=" & OtherPayment
        End If

        ' The class-report flag lets the same report name (for example StdBill) be run in a
        ' class-wide mode.
        If classReport Then
            qStr += "&ClassReport=yes"
        End If

        Return qStr.Split("&".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Each filter property turns an empty selection into Nothing, so getqString leaves that key
    ''' out entirely rather than sending an empty value.
    ''' </summary>
    Private ReadOnly Property Gender() As String
        Get
            If String.IsNullOrEmpty(dopGender.SelectedValue) Then
                Return Nothing
            Else
                Return dopGender.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property AcademicYear() As String
        Get
            If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
                Return Nothing
            Else
                Return dopAccYear.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property Term() As String
        Get
            If String.IsNullOrEmpty(dopTerm.SelectedValue) Then
                Return Nothing
            Else
                Return dopTerm.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property DayBoarding() As String
        Get
            If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
                Return Nothing
            Else
                Return dopDayBoarding.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property [Class]() As String
        Get
            If String.IsNullOrEmpty(dopClass.SelectedValue) Then
                Return Nothing
            Else
                Return dopClass.SelectedValue
            End If
        End Get
    End Property

    Private ReadOnly Property StudentID() As String
        Get
            If String.IsNullOrEmpty(txtStudentID.Text) Then
                Return Nothing
            Else
                Return txtStudentID.Text
            End If
        End Get
    End Property

    Private ReadOnly Property DateFrom() As String
        Get
            ' Any exception while reading the picker's value yields Nothing, so the date filter is
            ' omitted and the date-required checks below treat it as unset.
            Try
                If String.IsNullOrEmpty(dbpFrom.SelectedValue.ToString) Then
                    Return Nothing
                Else
                    Return dbpFrom.SelectedValue.ToString
                End If
            Catch : Return Nothing
            End Try

        End Get
    End Property

    Private ReadOnly Property DateTo() As String
        Get
            ' The same handling as DateFrom: a read that throws counts as no end date.
            Try
                If String.IsNullOrEmpty(dbpTo.SelectedValue.ToString) Then
                    Return Nothing
                Else
                    Return dbpTo.SelectedValue.ToString
                End If
            Catch : Return Nothing
            End Try
        End Get
    End Property

    Private ReadOnly Property OtherPayment() As String
        Get
            If String.IsNullOrEmpty(dopPaymentType.SelectedValue) Then
                Return Nothing
            Else
                Return dopPaymentType.SelectedValue
            End If
        End Get
    End Property
#End Region


    Protected Sub LinkButton5_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("CurrentBalance", qStr)
    End Sub

    Protected Sub lbtnSchAdmisionList_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("Debtors", qStr)
    End Sub

    Protected Sub lbtnSchClassList_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("FullPayment", qStr)
    End Sub

    Protected Sub lbtnClassLstrpt_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("Debtors", qStr)
    End Sub

    Protected Sub lbtnClassTermnalRpt_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("FullPayment", qStr)
    End Sub

    Protected Sub LinkButton6_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("OldDebtors", qStr)
    End Sub

    Protected Sub ltbnStdFinStatement_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("FinancialStatus", qStr)
    End Sub

    Protected Sub lbtnstdPmnts_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("Payments", qStr)
    End Sub

    Protected Sub lbtnstdBill_Click(sender As Object, e As EventArgs)
        ' The bill report needs year, boarding status and class. The first blank one shows a
        ' message, moves focus to that combo and stops, so later checks are skipped.
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
            Alert.Show("Boarding Status Cannot be blank!")
            dopDayBoarding.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(dopClass.SelectedValue) Then
            Alert.Show("Class Cannot be blank!")
            dopClass.Focus()
            Exit Sub
        End If
        ' The ClassReport flag is off here; lbtnAllTerminalRpt runs the same StdBill report with
        ' the flag on.
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("StdBill", qStr)
    End Sub

    Protected Sub lbtnTodayFeesDetails_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("TodayFeesPayments", qStr)
    End Sub

    Protected Sub lbtntodayPmtSum_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("TodayCombinedPayments", qStr)
    End Sub

    Protected Sub lbtnTodayPmtDetails_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("TodayOtherPayments", qStr)
    End Sub

    Protected Sub lbtnPmtSum_Click(sender As Object, e As EventArgs)
        ' Both dates are checked through the properties, so each must be non-empty and readable
        ' before this report opens.
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("AllCombinedPayments", qStr)
    End Sub

    Protected Sub lbtnFessDetails_Click(sender As Object, e As EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("AllFeesPayments", qStr)
    End Sub

    Protected Sub lbtnPmtDetails_Click(sender As Object, e As EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim qStr As String() = getqString(False)
        Alert.ShowReport("AllOtherPayments", qStr)
    End Sub

    Protected Sub lbtnAllTerminalRpt_Click(sender As Object, e As EventArgs)
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
            Alert.Show("Boarding Status Cannot be blank!")
            dopDayBoarding.Focus()
            Exit Sub
        End If

        If String.IsNullOrEmpty(dopClass.SelectedValue) Then
            Alert.Show("Class Cannot be blank!")
            dopClass.Focus()
            Exit Sub
        End If
        ' After the same three required-field checks as lbtnstdBill, this asks StdBill for the
        ' class-wide version.
        Dim qStr As String() = getqString(True)
        Alert.ShowReport("StdBill", qStr)
    End Sub

    Protected Sub lbtnPermitedStd_Click(sender As Object, e As EventArgs)
        ' The permit reports all send the ClassReport flag, with no required fields checked first.
        Dim qStr As String() = getqString(True)
        Alert.ShowReport("PermittedStd", qStr)
    End Sub

    Protected Sub lbtnNotPermitedstd_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(True)
        Alert.ShowReport("NotPermittedStd", qStr)
    End Sub

    Protected Sub lbtnStdPermit_Click(sender As Object, e As EventArgs)
        Dim qStr As String() = getqString(True)
        Alert.ShowReport("Permit", qStr)
    End Sub

    Protected Sub lbtnAllPermit_Click(sender As Object, e As EventArgs)
        Dim rStr As String() = getqString(True)
        Alert.ShowReport("Permit", rStr)
    End Sub

    Protected Sub lbtnItemizedFees_Click(sender As Object, e As EventArgs)
        Dim rStr As String() = getqString(False)
        ' This itemized report takes no dates, while its periodic counterpart below requires both.
        Alert.ShowReport("TodayItemized", rStr)
    End Sub

    Protected Sub lbtnItemizedperiodic_Click(sender As Object, e As EventArgs)
        ' A missing start date is reported before the end date is checked, so only one message
        ' appears per click.
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim rStr As String() = getqString(False)
        Alert.ShowReport("PeriodicItemized", rStr)
    End Sub

    Protected Sub lbtnFeesExpense_Click(sender As Object, e As EventArgs)
        ' Like the other period reports, this stops before building the query when either date is
        ' unset.
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim rStr As String() = getqString(False)
        Alert.ShowReport("FeesExpense", rStr)
    End Sub

    Protected Sub lbtnExpenses_Click(sender As Object, e As EventArgs)
        ' No fields are required; any filters that are set are passed along.
        Dim rStr As String() = getqString(False)
        Alert.ShowReport("Expenses", rStr)
    End Sub

    Protected Sub txtStudentID_TextChanged(sender As Object, e As EventArgs)
        ' The lookup uses the user's school, the typed ID and the currently selected term, so
        ' changing the term afterwards does not redo the lookup.
        Dim ss As New VelveRia.Classes.Data.School.StudentClasses With {.SchoolID = New GetUser().SchoolID, .StudentID = txtStudentID.Text, .TermID = dopTerm.SelectedValue}
        Dim std As VelveRia.Classes.Data.School.StudentClasses() = VelveRia.Classes.Data.School.StudentClasses.Search(ss)
        ' Only the first matching record is used. A dormitory ID selects index 2 of the boarding
        ' combo and its absence selects index 1. When nothing matches, both combos go back to
        ' index 0, which clears the filters that getqString would send.
        If std.Length > 0 Then
            dopClass.SelectedValue = std(0).ClassID
            If Not String.IsNullOrEmpty(std(0).DormID) Then
                dopDayBoarding.SelectedIndex = 2
            Else
                dopDayBoarding.SelectedIndex = 1
            End If
        Else
            dopClass.SelectedIndex = 0
            dopDayBoarding.SelectedIndex = 0
        End If
    End Sub

    Protected Sub lbtnStats_Click(sender As Object, e As EventArgs)
        ' The statistics report takes whatever filters are set, without the class-report flag.
        Dim qStr() As String = getqString(False)
        Alert.ShowReport("Stats", qStr)
    End Sub
End Class

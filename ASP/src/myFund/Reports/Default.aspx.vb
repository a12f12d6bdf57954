' Lets a user choose report filters (year, term, class, gender, boarding, student, date range,
' payment type) and open one of many named fund reports. On the first request, loadCombos fills
' the year, class and payment-type lists for the current user's school. It then selects the
' current year and fills the terms for that year, and changing the year refills the terms. Each
' report link calls getqString, which turns every filled-in filter into a "Key=Value" string, and
' passes those strings with a report name to Alert.ShowReport. Some links first require a year, a
' class or both dates, and show an alert instead when one is missing.
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes.Data

Partial Class myFund_Reports_Default
    Inherits Utilities.BasePage

    ''' <summary>
    ''' Lists are filled only on the first request, so a rebind on a postback cannot reset the
    ''' choices the user has already made.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombos()
        End If
    End Sub
#Region "Combo Popultions"
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal: O'Neil becomes
    ''' O''Neil. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return Nothing
        End If
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds the three list queries scoped to the user's school and binds them. Steps must stay in
    ''' this order: the year must be selected after the year list exists, and fillTerm reads that
    ''' selection to build its own query.
    ''' </summary>
    Private Sub loadCombos()
        Dim UserObj As New Utilities.GetUser
        Dim schoolID As String = UserObj.SchoolID
        ' IsCurrent DESC places the current year's row ahead of the others.
        Dim sqlSchYear As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" + SqlText(schoolID) + "' ORDER BY IsCurrent DESC"
        Dim sqlClass As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" + SqlText(schoolID) + "'"
        Dim sqlOtherP As String = "select TypeID,Type from velveria.FundIncomeTypes Where SchoolID = '" + SqlText(schoolID) + "'"

        Dim uti As New Utils
        uti.PopulateCombos(dopAccYear, sqlSchYear)
        uti.PopulateCombos(dopClass, sqlClass)
        uti.PopulateCombos(dopPaymentType, sqlOtherP)
        setCurrentAccYear()
        fillTerm()
    End Sub

    Private Sub fillTerm()
        ' Terms are filtered by both the selected year and the school. A change to the year list
        ' must be followed by this call, or the term list no longer matches the year.
        Dim sqlTrm As String = " Select TermID,TermName from velveria.Term where YearID='" + SqlText(dopAccYear.SelectedValue) + "' and SchoolID = '" + SqlText((New Utilities.GetUser).SchoolID) + "' order by IsCurrent DESC"
        Dim uti As New Utils
        uti.PopulateCombos(dopTerm, sqlTrm)

    End Sub

    ''' <summary>
    ''' Asks the school for its current year and selects it. Any exception is ignored and the year
    ''' selection is left as bound. One such case is a returned value that is not among the list
    ''' items, which a DropDownList rejects.
    ''' </summary>
    Private Sub setCurrentAccYear()
        Try
            dopAccYear.SelectedValue = (New Utilities.school((New Utilities.GetUser).SchoolID)).getCurrentAccYear()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Wired to the year list so the terms always follow the chosen year.
    ''' </summary>
    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
    End Sub
#End Region
#Region "PROPERTIES & Get Values of Query String"

    ''' <summary>
    ''' Builds "&amp;Key=Value" pieces for each filter that is not empty, then splits on '&amp;'.
    ''' RemoveEmptyEntries drops the empty piece that the leading '&amp;' would leave. For example,
    ''' year 5 and term 2 give "&amp;YearID=5&amp;TermID=2", which becomes {"YearID=5", "TermID=2"}.
    ''' Values are appended without encoding, so each one must contain no '&amp;' to stay in a
    ''' single entry.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim qString As String = ""
        If Not String.IsNullOrEmpty(Gender) Then
            qString = qString + ("&Gender=" + Gender)
        End If
        If Not String.IsNullOrEmpty(AcademicYear) Then
            qString = qString + ("&YearID=" + AcademicYear)
        End If
        If Not String.IsNullOrEmpty(Term) Then
            qString = qString + ("&TermID=" + Term)
        End If
        If Not String.IsNullOrEmpty(DayBoarding) Then
            qString = qString + ("&Boarding=" + DayBoarding)
        End If
        If Not String.IsNullOrEmpty([Class]) Then
            qString = qString + ("&ClassID=" + [Class])
        End If
        If Not String.IsNullOrEmpty(StudentID) Then
            qString = qString + ("&StudentID=" + StudentID)
        End If
        If Not String.IsNullOrEmpty(DateFrom) Then
            qString = qString + ("&DateFrom=" + DateFrom)
        End If
        If Not String.IsNullOrEmpty(DateTo) Then
            qString = qString + ("&DateTo=" + DateTo)
        End If
        If Not String.IsNullOrEmpty(OtherPayment) Then
            qString = qString + ("&PaymentTypeID=" + OtherPayment)
        End If
        ' Adds a flag entry that only the class-wide terminal report requests.
        If classReport = True Then
            qString = qString + "&ClassReport=yes"
        End If
        ' CType turns the one-character string into a Char array for Split.
        Return qString.Split(CType("&", Char()), StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Each filter property maps an empty selection to Nothing, so getqString's IsNullOrEmpty check
    ''' leaves that key out of the list entirely.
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

    ''' <summary>
    ''' The text is passed through untrimmed, so text made only of spaces still counts as a student
    ''' filter.
    ''' </summary>
    Private ReadOnly Property StudentID() As String
        Get
            If String.IsNullOrEmpty(txtStudentID.Text) Then
                Return Nothing
            Else
                Return txtStudentID.Text
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reads the picker value as text. Any exception while reading it, as well as empty text,
    ''' yields Nothing, so the date is treated as unset both here and in the date checks of the
    ''' period reports.
    ''' </summary>
    Private ReadOnly Property DateFrom() As String
        Get
            Try
                If String.IsNullOrEmpty(dbpFrom.SelectedValue.ToString) Then
                    Return Nothing
                Else
                    Return dbpFrom.SelectedValue.ToString
                End If
            Catch
                Return Nothing
            End Try
        End Get
    End Property

    Private ReadOnly Property DateTo() As String
        Get
            Try
                If String.IsNullOrEmpty(dbpTo.SelectedValue.ToString) Then
                    Return Nothing
                Else
                    Return dbpTo.SelectedValue.ToString
                End If
            Catch
                Return Nothing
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
#Region "Progressive Reports"

    ''' <summary>
    ''' The report handlers that do no checks send every filter currently set. The report name picks
    ''' the report, and the filters narrow it.
    ''' </summary>
    Protected Sub lbtnCurrBal_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("fuCurrBal", qList)
    End Sub

    Protected Sub lbtnClassLstrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("fuDebt", qList)
    End Sub

    Protected Sub lbtnClassTermnalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("fuFull", qList)
    End Sub

    Protected Sub LinkButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("OldDebtors", qList)
    End Sub
    Protected Sub ltbnStdFinStatement_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("stdFund", qList)
    End Sub

    Protected Sub lbtnstdPmnts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("stdFuPays", qList)
    End Sub

    ''' <summary>
    ''' The billing report is refused without an academic year. Focus moves to the year list so the
    ''' user can pick one.
    ''' </summary>
    Protected Sub lbtnstdBill_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        End If
        Dim qList() As String = getqString(False)
        Alert.ShowReport("stdFuBill", qList)
    End Sub
#End Region
#Region "Payments Reports"

    Protected Sub lbtnTodayFeesDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("fuToday", qList)
    End Sub

    Protected Sub lbtntodayPmtSum_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("TodayCombinedPayments", qList)
    End Sub

    Protected Sub lbtnTodayPmtDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("TodayOtherPayments", qList)
    End Sub

    ''' <summary>
    ''' Period reports need both ends of the range. The checks run in order, so only the first
    ''' missing date is reported per click.
    ''' </summary>
    Protected Sub lbtnPmtSum_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then
            Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Dim qList() As String = getqString(False)
        Alert.ShowReport("AllCombinedPayments", qList)
    End Sub

    ''' <summary>
    ''' Same date-range check as the combined payments summary, for the fees detail report.
    ''' </summary>
    Protected Sub lbtnFessDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then
            Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Dim qList() As String = getqString(False)
        Alert.ShowReport("AllFeesPayments", qList)
    End Sub

    ''' <summary>
    ''' Same date-range check, for the other-payments detail report.
    ''' </summary>
    Protected Sub lbtnPmtDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then
            Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Dim qList() As String = getqString(False)
        Alert.ShowReport("AllOtherPayments", qList)
    End Sub
#End Region
#Region "Terminal Reports"
    ''' <summary>
    ''' The class-wide terminal report needs both a year and a class. Each missing value stops the
    ''' handler with an alert and focuses the empty list.
    ''' </summary>
    Protected Sub lbtnAllTerminalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(dopClass.SelectedValue) Then
            Alert.Show("Class Cannot be blank!")
            dopClass.Focus()
            Exit Sub
        End If

        ' The true argument appends ClassReport=yes to the collected filters.
        Dim qList() As String = getqString(True)

    End Sub

#End Region
    ''' <summary>
    ''' Itemized fees for the day run with whatever filters are set and need no date check.
    ''' </summary>
    Protected Sub lbtnItemizedFees_Click(sender As Object, e As EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("TodayItemized", qList)
    End Sub

    ''' <summary>
    ''' Periodic itemized report, guarded by the same two date checks as the other period reports.
    ''' </summary>
    Protected Sub lbtnItemizedperiodic_Click(sender As Object, e As EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then
            Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Dim qList() As String = getqString(False)
        Alert.ShowReport("PeriodicItemized", qList)
    End Sub

    ''' <summary>
    ''' Fees expense report also needs both dates before it opens.
    ''' </summary>
    Protected Sub lbtnFeesExpense_Click(sender As Object, e As EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then
            Alert.Show("Date From: Should be set first!")
            Exit Sub
        End If
        If String.IsNullOrEmpty(DateTo) Then
            Alert.Show("Date To: Should be set first!")
            Exit Sub
        End If
        Dim qList() As String = getqString(False)
        Alert.ShowReport("FeesExpense", qList)
    End Sub

    Protected Sub lbtnExpenses_Click(sender As Object, e As EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("Expenses", qList)
    End Sub

    ''' <summary>
    ''' When a student ID is typed, looks up that student's class record for the user's school and
    ''' the selected term, and pre-selects the class and boarding filters from the first match. A
    ''' record with a DormID selects the third boarding item and one without selects the second. No
    ''' match resets both lists to their first item.
    ''' </summary>
    Protected Sub txtStudentID_TextChanged(sender As Object, e As EventArgs)
        Dim params As New VelveRia.Classes.Data.School.StudentClasses() With {.SchoolID = (New Utilities.GetUser).SchoolID, .StudentID = txtStudentID.Text, .TermID = dopTerm.SelectedValue}
        ' Search returns an array; only the first element is used, even if more records match.
        Dim dt() As VelveRia.Classes.Data.School.StudentClasses = VelveRia.Classes.Data.School.StudentClasses.Search(params)
        If dt.Length > 0 Then
            dopClass.SelectedValue = dt(0).ClassID
            If String.IsNullOrEmpty(dt(0).DormID) = False Then
                dopDayBoarding.SelectedIndex = 2
            Else
                dopDayBoarding.SelectedIndex = 1
            End If
        Else
            dopClass.SelectedIndex = 0
            dopDayBoarding.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Statistics report, sent with the current filters and no checks.
    ''' </summary>
    Protected Sub lbtnStats_Click(sender As Object, e As EventArgs)
        Dim qList() As String = getqString(False)
        Alert.ShowReport("Stats", qList)
    End Sub
End Class

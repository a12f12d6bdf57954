' Runs a school finance reports page that collects filter choices from its drop-downs, a student
' ID box and two date pickers, and passes them as name=value pairs to Alert.ShowReport under a
' report name. On the first request the year, class and payment-type lists are filled with queries
' scoped to the signed-in user's school. The current academic year is then selected, and the term
' list is filled for that year. Changing the year refills the terms. Each click handler calls
' getqString for the pairs, and some first check that required filters are set.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports VelveRia.Classes
Imports VelveRia.Classes.Utilities

Partial Class myHead_Financial
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState


    ''' <summary>
    ''' The lists are filled only on the first request, so a postback does not repopulate them and
    ''' overwrite the user's selections.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            loadCombos()
        End If
    End Sub

    ''' <summary>
    ''' Order matters here: the year list must be filled before setCurrentAccYear can select in it,
    ''' and a year must be selected before fillTerm, whose query reads the year list's selected
    ''' value.
    ''' </summary>
    Private Sub loadCombos()
        ' Single quotes in the school ID are doubled so the value stays inside the SQL string
        ' literal; years are ordered by IsCurrent DESC so the current year comes first.
        Dim AcademicYearsSql As String = "select YearID,AcademicYear from velveria.SchoolYear Where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "' ORDER BY IsCurrent DESC"
        Dim classSql As String = "select ClassID,ClassName from velveria.Classes  Where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"
        Dim paymentTypeSql As String = "select TypeID,Type from velveria.PaymentTypes Where SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "'"

        Dim util As New Utils
        util.PopulateCombos(Me.dopAccYear, AcademicYearsSql)
        util.PopulateCombos(Me.dopClass, classSql)
        util.PopulateCombos(Me.dopPaymentType, paymentTypeSql)

        setCurrentAccYear()
        fillTerm()

    End Sub

    ''' <summary>
    ''' Terms are restricted to the selected year and the user's school, with the current term
    ''' listed first; it runs at first load and on every year change.
    ''' </summary>
    Private Sub fillTerm()
        Dim termSql As String = " Select TermID,TermName from velveria.Term where YearID='" & Replace(Me.dopAccYear.SelectedValue, "'", "''") & _
                                "' and SchoolID = '" & Replace(New GetUser().SchoolID, "'", "''") & "' order by IsCurrent DESC"
        Dim util As New Utils
        util.PopulateCombos(Me.dopTerm, termSql)
    End Sub

    ''' <summary>
    ''' Any exception from looking up the school's current year or from assigning it to the list is
    ''' swallowed, so the year list keeps whatever selection it already had.
    ''' </summary>
    Private Sub setCurrentAccYear()
        Try
            Me.dopAccYear.SelectedValue = New School(New GetUser().SchoolID).getCurrentAccYear()
        Catch ex As Exception
        End Try
    End Sub


    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
    End Sub

    Protected Sub LinkButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("CurrentBalance", qString)
    End Sub

    ''' <summary>
    ''' Each non-empty filter is appended as "&amp;Name=value" in a fixed order, and the string is
    ''' then split on "&amp;" with empty entries removed. For example, year 5, term 2 and
    ''' classReport True give "&amp;YearID=5&amp;TermID=2&amp;ClassReport=yes", which becomes
    ''' {"YearID=5", "TermID=2", "ClassReport=yes"}. With no filters and classReport False, the
    ''' result is an empty array.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim result As String = ""
        If Not String.IsNullOrEmpty(Gender) Then
            result = result & "&Gender=" & Gender
        End If
        If Not String.IsNullOrEmpty(AcademicYear) Then
            result = result & "&YearID=" & AcademicYear
        End If
        If Not String.IsNullOrEmpty(Term) Then
            result = result & "&TermID=" & Term
        End If
        If Not String.IsNullOrEmpty(DayBoarding) Then
            result = result & "&Boarding=" & DayBoarding
        End If
        If Not String.IsNullOrEmpty([Class]) Then
            result = result & "&ClassID=" & [Class]
        End If
        If Not String.IsNullOrEmpty(StudentID) Then
            result = result & "&StudentID=" & StudentID
        End If
        If Not String.IsNullOrEmpty(DateFrom) Then
            result = result & "&DateFrom=" & DateFrom
        End If
        If Not String.IsNullOrEmpty(DateTo) Then
            result = result & "&DateTo=" & DateTo
        End If
        If Not String.IsNullOrEmpty(OtherPayment) Then
            result = result & "&PaymentTypeID=" & OtherPayment
        End If
        ' Only the class-level handlers pass True; they add this flag on top of the same filters.
        If classReport Then
            result = result & "&ClassReport=yes"
        End If
        Return result.Split("&".ToCharArray, System.StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' The filter properties turn an empty selection into Nothing so getqString leaves that pair
    ''' out. The other drop-down properties below follow the same pattern.
    ''' </summary>
    Private ReadOnly Property Gender As String
        Get
            If String.IsNullOrEmpty(dopGender.SelectedValue) Then
                Return Nothing
            End If
            Return dopGender.SelectedValue
        End Get
    End Property

    Private ReadOnly Property AcademicYear As String
        Get
            If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
                Return Nothing
            End If
            Return dopAccYear.SelectedValue
        End Get
    End Property

    Private ReadOnly Property Term As String
        Get
            If String.IsNullOrEmpty(dopTerm.SelectedValue) Then
                Return Nothing
            End If
            Return dopTerm.SelectedValue
        End Get
    End Property

    Private ReadOnly Property DayBoarding As String
        Get
            If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
                Return Nothing
            End If
            Return dopDayBoarding.SelectedValue
        End Get
    End Property

    Private ReadOnly Property [Class] As String
        Get
            If String.IsNullOrEmpty(dopClass.SelectedValue) Then
                Return Nothing
            End If
            Return dopClass.SelectedValue
        End Get
    End Property

    ''' <summary>
    ''' The text is passed through unchanged, so text of only spaces is not treated as empty.
    ''' </summary>
    Private ReadOnly Property StudentID As String
        Get
            If String.IsNullOrEmpty(txtStudentID.Text) Then
                Return Nothing
            End If
            Return txtStudentID.Text
        End Get
    End Property

    ''' <summary>
    ''' Any exception while reading or converting the picker's value is caught and treated as no
    ''' date. getqString and the date checks in the all-payments handlers therefore see the date as
    ''' unset.
    ''' </summary>
    Private ReadOnly Property DateFrom As String
        Get
            Try
                If String.IsNullOrEmpty((dbpFrom.SelectedValue).ToString) Then
                    Return Nothing
                End If
                Return (dbpFrom.SelectedValue).ToString
            Catch ex As Exception
                Return Nothing
            End Try


        End Get
    End Property

    ''' <summary>
    ''' Mirrors DateFrom for the end-of-range picker, with the same fallback to Nothing on any
    ''' exception.
    ''' </summary>
    Private ReadOnly Property DateTo As String
        Get
            Try
                If String.IsNullOrEmpty((dbpTo.SelectedValue).ToString) Then
                    Return Nothing
                End If
                Return (dbpTo.SelectedValue).ToString
            Catch ex As Exception
                Return Nothing
            End Try

        End Get
    End Property

    Private ReadOnly Property OtherPayment As String
        Get
            If String.IsNullOrEmpty(dopPaymentType.SelectedValue) Then
                Return Nothing
            End If
            Return dopPaymentType.SelectedValue
        End Get
    End Property

    ''' <summary>
    ''' Sends the same report and filters as LinkButton3_Click.
    ''' </summary>
    Protected Sub LinkButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("CurrentBalance", qString)
    End Sub

    ''' <summary>
    ''' Shows the same report with the same filters as lbtnClassLstrpt_Click.
    ''' </summary>
    Protected Sub lbtnSchAdmisionList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("Debtors", qString)
    End Sub

    ''' <summary>
    ''' Shows the same report with the same filters as lbtnClassTermnalRpt_Click.
    ''' </summary>
    Protected Sub lbtnSchClassList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("FullPayment", qString)
    End Sub

    Protected Sub lbtnClassLstrpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("Debtors", qString)
    End Sub

    Protected Sub lbtnClassTermnalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("FullPayment", qString)
    End Sub

    ''' <summary>
    ''' Runs without validation, so any combination of filters, including none, is passed on.
    ''' </summary>
    Protected Sub LinkButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("OldDebtors", qString)
    End Sub

    Protected Sub ltbnStdFinStatement_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("FinancialStatus", qString)
    End Sub

    Protected Sub lbtnstdPmnts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("Payments", qString)
    End Sub

    ''' <summary>
    ''' Year, boarding status and class are checked in that order, and the first blank one stops the
    ''' request with a message and moves focus to that list. Term, gender and the other filters stay
    ''' optional.
    ''' </summary>
    Protected Sub lbtnstdBill_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
            Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        End If
        ' The boarding list is checked directly here, since no code on this page fills it.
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
        Dim qString() As String = getqString(False)
        Alert.ShowReport("StdBill", qString)
    End Sub

    ''' <summary>
    ''' The three "Today" reports take whatever filters are set and do no checks of their own.
    ''' </summary>
    Protected Sub lbtnTodayFeesDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("TodayFeesPayments", qString)
    End Sub

    Protected Sub lbtntodayPmtSum_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("TodayCombinedPayments", qString)
    End Sub

    Protected Sub lbtnTodayPmtDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(False)
        Alert.ShowReport("TodayOtherPayments", qString)
    End Sub

    Protected Sub lbtnPmtSum_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A missing date raises a message and stops the request.
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        ' Both ends of the date range are required, so a half-set range never reaches the report.
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim qString() As String = getqString(False)
        Alert.ShowReport("AllCombinedPayments", qString)
    End Sub

    ''' <summary>
    ''' Applies the same two date checks as lbtnPmtSum_Click before asking for the fees report.
    ''' </summary>
    Protected Sub lbtnFessDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim qString() As String = getqString(False)
        Alert.ShowReport("AllFeesPayments", qString)
    End Sub

    ''' <summary>
    ''' Applies the same date checks and differs only in the report name.
    ''' </summary>
    Protected Sub lbtnPmtDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If String.IsNullOrEmpty(DateFrom) Then Alert.Show("Date From: Should be set first!") : Exit Sub
        If String.IsNullOrEmpty(DateTo) Then Alert.Show("Date To: Should be set first!") : Exit Sub
        Dim qString() As String = getqString(False)
        Alert.ShowReport("AllOtherPayments", qString)
    End Sub

    ''' <summary>
    ''' Applies the same three required-field checks as lbtnstdBill_Click and shows the same report,
    ''' but passes True, so ClassReport=yes is added to the filters.
    ''' </summary>
    Protected Sub lbtnAllTerminalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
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

        Dim qString() As String = getqString(True)
        Alert.ShowReport("StdBill", qString)
    End Sub

    ''' <summary>
    ''' Passes ClassReport=yes without first checking any filter.
    ''' </summary>
    Protected Sub lbtnPermitedStd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(True)
        Alert.ShowReport("PermittedStd", qString)
    End Sub

    ''' <summary>
    ''' Like lbtnPermitedStd_Click, it adds the class flag without checks.
    ''' </summary>
    Protected Sub lbtnNotPermitedstd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(True)
        Alert.ShowReport("NotPermittedStd", qString)
    End Sub


    ''' <summary>
    ''' Shows the Permit report with the class flag added.
    ''' </summary>
    Protected Sub lbtnStdPermit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(True)
        Alert.ShowReport("Permit", qString)
    End Sub

    ''' <summary>
    ''' Identical to lbtnStdPermit_Click: the same report name and the same filters, including
    ''' ClassReport=yes.
    ''' </summary>
    Protected Sub lbtnAllPermit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim qString() As String = getqString(True)
        Alert.ShowReport("Permit", qString)
    End Sub
End Class

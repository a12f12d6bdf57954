' Student self-service page that lists academic years and terms for the signed-in user's school
' and opens reports for that student. On the first request the year list is filled and set to the
' current year, then the term list is filled for whichever year is selected. Each link handler
' builds "Key=value" parameters from the dropdowns, the student id and the class looked up for the
' chosen term, and passes them with a report name to Alert.ShowReport. The dropdowns hold all
' selection state across postbacks, and GetUser supplies the school and student ids.
Imports VelveRia.Classes.Data
Imports VelveRia.Classes
Imports VelveRia.Classes.Data.School
Imports VelveRia.Classes.Utilities

Partial Class myStudent_Default
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lists are filled only on the first request so that posted-back selections are not
        ' replaced before the click handlers read them.
        If Not IsPostBack Then
            loadCombos()
        End If

    End Sub

    Private Sub loadCombos()
        Dim sqlString As String = "select YearID,AcademicYear from velveria.SchoolYear " & _
        "Where SchoolID = '" & (New GetUser).SchoolID & "' ORDER BY IsCurrent DESC"
        Dim sqlString2 As String = "select TypeID,Type from velveria.PaymentTypes Where SchoolID = '" & (New GetUser).SchoolID & "'"

        Dim utl As New Utils
        utl.PopulateCombos(dopAccYear, sqlString)
        ' The order matters: the current year must be selected before fillTerm, because fillTerm
        ' reads dopAccYear.SelectedValue.
        setCurrentAccYear()
        fillTerm()

    End Sub

    Private Sub fillTerm()
        ' Terms are limited to the selected year and the school, with the current term listed
        ' first; single quotes in the year value are doubled.
        Dim sqlstring As String = " Select TermID,TermName from velveria.Term where YearID='" & dopAccYear.SelectedValue.Replace("'", "''") & "'" & _
                " and SchoolID = '" & (New GetUser).SchoolID & "' order by Iscurrent DESC"
        Dim utl As New Utils
        utl.PopulateCombos(Me.dopTerm, sqlstring)

    End Sub

    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The term list is rebuilt on every year change so that the selected term always belongs
        ' to the selected year.
        fillTerm()

    End Sub

    Private Sub setCurrentAccYear()
        ' If the lookup throws, or its value is not in the list (setting SelectedValue then
        ' throws), the error is ignored and the list keeps the selection PopulateCombos left.
        Try
            Me.dopAccYear.SelectedValue = (New VelveRia.Classes.Utilities.school((New GetUser).SchoolID)).getCurrentAccYear
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Appends "&amp;Key=value" for each non-empty value in a fixed order, then splits on '&amp;'
    ''' and drops empty pieces; for example year 5, term 2 and nothing else gives
    ''' "&amp;YearID=5&amp;TermID=2", which becomes {"YearID=5", "TermID=2"}.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim qstring As String = ""
        If Not String.IsNullOrEmpty(AcademicYear) Then
            qstring = qstring + "&YearID=" & AcademicYear
        End If
        If Not String.IsNullOrEmpty(Term) Then
            qstring = qstring + "&TermID=" & Term
        End If
        If Not String.IsNullOrEmpty(DayBoarding) Then
            qstring = qstring + "&Boarding=" & DayBoarding
        End If

        ' Each read of [Class] runs a new StudentClasses search, so this pair of lines searches
        ' twice.
        If Not String.IsNullOrEmpty([Class]) Then
            qstring = qstring + "&ClassID=" & [Class]
        End If

        If Not String.IsNullOrEmpty(StudentID) Then
            qstring = qstring + "&StudentID=" & StudentID
        End If
        Return qstring.Split("&".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Protected Sub ltbnStdReport_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the student id is sent, under the key StdID rather than the StudentID key used by
        ' getqString.
        Dim qstring() As String = {"StdID=" + StudentID}
        Alert.ShowReport("StudentDemo", qstring)
    End Sub

    Protected Sub lbtnstdTerminalRpt_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not String.IsNullOrEmpty([Class]) Then
            Dim qstring() As String = getqString(False)
            utilities.Alert.ShowReport("StdTerminalReport", qstring)
        Else
            Alert.Show("Student do not have any class informaiton for the academic year/term specified!")
        End If
    End Sub

    Protected Sub lbtnstdStatusHis_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim qstring() As String = getqString(False)
        utilities.Alert.ShowReport("StdStatus", qstring)
    End Sub

    Protected Sub lbtnStdAsessment_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim qstring() As String = getqString(False)
        Alert.ShowReport("StdAssessment", qstring)
    End Sub

    ''' <summary>
    ''' The three selection properties turn an empty selection into Nothing, so getqString leaves
    ''' that key out.
    ''' </summary>
    Private ReadOnly Property AcademicYear() As String
        Get
            If String.IsNullOrEmpty(Me.dopAccYear.SelectedValue) Then
                Return Nothing
            End If
            Return Me.dopAccYear.SelectedValue
        End Get
    End Property

    Private ReadOnly Property Term() As String
        Get
            If String.IsNullOrEmpty(Me.dopTerm.SelectedValue) Then
                Return Nothing
            End If
            Return Me.dopTerm.SelectedValue
        End Get
    End Property

    Private ReadOnly Property DayBoarding() As String
        Get
            If String.IsNullOrEmpty(dopDayBoarding.SelectedValue) Then
                Return Nothing
            End If
            Return dopDayBoarding.SelectedValue
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when no term is selected; otherwise it returns the ClassID of the first
    ''' enrolment found for this school, student and term. The term alone identifies the year.
    ''' </summary>
    Private ReadOnly Property [Class]() As String
        Get
            Dim schoolid As String = (New GetUser).SchoolID
            If String.IsNullOrEmpty(Term) Then
                Return Nothing
            End If
            Dim st As New VelveRia.Classes.Data.School.StudentClasses
            st.SchoolID = schoolid
            st.StudentID = StudentID
            st.TermID = Term

            Dim col() As VelveRia.Classes.Data.School.StudentClasses = VelveRia.Classes.Data.School.StudentClasses.Search(st)
            ' If there are no matches, the method falls through to Nothing; if there are several,
            ' only the first is used.
            If col.Length > 0 Then
                Return col(0).ClassID
            End If
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property StudentID() As String
        Get
            ' The current user id is used directly as the student id.
            Return (New GetUser).GetCurrent
        End Get
    End Property


    Protected Sub lbtnstdAcaRpt_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Protected Sub lbtnStdClassHistory_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim qstring() As String = getqString(False)
        Alert.ShowReport("ClassList", qstring)
    End Sub

    Protected Sub ltbnStdFinStatement_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim qstring() As String = getqString(False)
        Alert.ShowReport("FinancialStatus", qstring)
    End Sub

    Protected Sub lbtnstdPmnts_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim qstring() As String = getqString(False)
        Alert.ShowReport("Payments", qstring)
    End Sub

    Protected Sub lbtnstdBill_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Checks run in the order year, boarding status, class, and stop at the first failure. The
        ' class check also catches an empty term, because [Class] is Nothing without one.
        If String.IsNullOrEmpty(Me.dopAccYear.SelectedValue) Then
            Alert.Show("Academic Year Cannot be blank!")
            dopAccYear.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(Me.dopDayBoarding.SelectedValue) Then
            Alert.Show("Boarding Status Cannot be blank!")
            dopDayBoarding.Focus()
            Exit Sub
        End If
        If String.IsNullOrEmpty(Me.[Class]) Then
            Alert.Show("Student do not have any class informaiton for the academic year/term specified!")
            Exit Sub
        End If
        Dim qstring() As String = getqString(False)
        Alert.ShowReport("StdBill", qstring)
    End Sub

    Protected Sub lbtnStdPermit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim qstring() As String = getqString(True)
        Alert.ShowReport("Permit", qstring)
    End Sub
End Class

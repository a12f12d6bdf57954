' Lets a signed-in parent choose an academic year, a term, one of their linked children and a
' boarding status, then open reports for that child. On the first request the year and student
' lists are filled, the school's current year is selected, and the terms for that year are loaded;
' changing the year reloads the terms. Each report button gathers the current selections through
' getqString and passes them, with a report name, to Alert.ShowReport. The class is looked up
' afresh from stored student class records on every read, using the selected student and term.
Imports VelveRia.Classes.Utilities

Partial Public Class myParent_Default
    Inherits BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not IsPostBack Then
            ' Runs only on the first request so postbacks keep the user's selections instead of
            ' resetting the lists.
            loadCombos()
        End If
    End Sub

    Private Sub loadCombos()
        ' Single quotes are doubled so the value stays inside its SQL string literal, and the
        ' current year sorts first.
        Dim qAcaYear As String = "select YearID,AcademicYear from velveria.SchoolYear " & _
            "Where SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "' ORDER BY IsCurrent DESC"
        ' Limits students to children linked to the current user and builds labels such as "[S01]
        ' Smith, Ann " from ID, surname, first name and other name; isnull keeps one missing name
        ' part from making the whole label null.
        Dim qStudent As String = "select s.StudentID, '['+s.StudentID +'] '+isnull(s.Surname,'')+', '+ isnull(s.FirstName,'')+ ' '+ isnull(s.OtherName,'') as StudentName " & _
            " from pupil.Students s" & _
            " inner join velveria.ParentChildren p on p.StudentID=s.StudentID and p.ParentUserID='" & Replace((New GetUser).GetCurrent, "'", "''") & "'" & _
            " Where s.SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "'"
        Dim qPaymntType As String = "select TypeID,Type from velveria.PaymentTypes Where SchoolID = '" & (New GetUser).SchoolID & "'"

        '******************** Populate Combos ********************
        Dim u As New Utils()
        u.PopulateCombos(dopAccYear, qAcaYear)
        u.PopulateCombos(dopStudent, qStudent)

        ' The current year must be selected before fillTerm, because the term query reads
        ' dopAccYear.SelectedValue.
        setCurrentAccYear()
        fillTerm()
    End Sub

    Private Sub fillTerm()
        ' Terms are filtered by the selected year and the school, with the current term listed
        ' first.
        Dim qTerm As String = " Select TermID,TermName from velveria.Term" & _
            " where YearID='" & Replace(dopAccYear.SelectedValue, "'", "''") & _
            "' and SchoolID = '" & Replace((New GetUser).SchoolID, "'", "''") & "'" & _
            " order by Iscurrent DESC"
        Dim u As New Utils()
        u.PopulateCombos(dopTerm, qTerm)
    End Sub

    ''' <summary>
    ''' Reloads the terms whenever the year selection changes, so the term list always matches the
    ''' chosen year.
    ''' </summary>
    Protected Sub dopAccYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
    End Sub

    Private Sub setCurrentAccYear()
        Try
            ' Any exception, such as the current year not being among the loaded items, is
            ' swallowed and leaves the list's existing selection.
            dopAccYear.SelectedValue = (New school((New GetUser).SchoolID)).getCurrentAccYear
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Appends one "&amp;Name=value" pair for each non-empty selection, then splits on '&amp;'; for
    ''' example, year 3 and term 7 give {"YearID=3","TermID=7"}, and no selections give an empty
    ''' array.
    ''' </summary>
    Private Function getqString(ByVal classReport As Boolean) As String()
        Dim qString As String = ""
        If Not String.IsNullOrEmpty(AcademicYear) Then
            qString &= "&YearID=" & AcademicYear
        End If
        If Not String.IsNullOrEmpty(Term) Then
            qString &= "&TermID=" & Term
        End If
        If Not String.IsNullOrEmpty(DayBoarding) Then
            qString &= "&Boarding=" & DayBoarding
        End If
        ' Reading [Class] runs a database search each time it is used.
        If Not String.IsNullOrEmpty([Class]) Then
            qString &= "&ClassID=" & [Class]
        End If
        If Not String.IsNullOrEmpty(StudentID) Then
            qString &= "&StudentID=" & StudentID
        End If
        Return qString.Split("&".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Protected Sub ltbnStdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g As String = dopStudent.SelectedValue
        Dim std() As String = {"StdID=" & g}
        Alert.ShowReport("StudentDemo", std)
    End Sub

    Protected Sub lbtnstdTerminalRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The terminal report is only shown when a class record exists for the selected student
        ' and term.
        If Not String.IsNullOrEmpty([Class]) Then
            Dim g() As String = getqString(False)
            Alert.ShowReport("StdTerminalReport", g)
        Else
            Alert.Show("Student do not have any class informaiton for the academic year/term specified!")
        End If
    End Sub

    Protected Sub lbtnstdStatusHis_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g() As String = getqString(False)
        Alert.ShowReport("StdStatus", g)
    End Sub

    Protected Sub lbtnStdAsessment_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g() As String = getqString(False)
        Alert.ShowReport("StdAssessment", g)
    End Sub

    ''' <summary>
    ''' These properties turn an empty selection into Nothing, so getqString and the checks can
    ''' treat both cases alike.
    ''' </summary>
    Private ReadOnly Property AcademicYear() As String
        Get
            If String.IsNullOrEmpty(dopAccYear.SelectedValue) Then
                Return Nothing
            End If
            Return dopAccYear.SelectedValue
        End Get
    End Property

    Private ReadOnly Property Term() As String
        Get
            If String.IsNullOrEmpty(dopTerm.SelectedValue) Then
                Return Nothing
            End If
            Return dopTerm.SelectedValue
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
    ''' Returns Nothing without a term; otherwise returns the ClassID of the first matching record
    ''' for this school, student and term, or Nothing if none match.
    ''' </summary>
    Private ReadOnly Property [Class]() As String
        Get
            Dim sid As String = (New GetUser).SchoolID
            If String.IsNullOrEmpty(Term) Then
                Return Nothing
            End If
            Dim myStudentClass As New VelveRia.Classes.Data.School.StudentClasses()
            myStudentClass.SchoolID = sid
            myStudentClass.StudentID = StudentID
            myStudentClass.TermID = Term
            Dim SC() As VelveRia.Classes.Data.School.StudentClasses = VelveRia.Classes.Data.School.StudentClasses.Search(myStudentClass)
            If SC.Length > 0 Then
                Return SC(0).ClassID
            End If
            Return Nothing
        End Get
    End Property

    Private ReadOnly Property StudentID() As String
        Get
            If String.IsNullOrEmpty(dopStudent.SelectedValue) Then
                Return Nothing
            End If
            Return dopStudent.SelectedValue
        End Get
    End Property

    Protected Sub lbtnstdAcaRpt_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub lbtnStdClassHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g() As String = getqString(False)
        Alert.ShowReport("ClassList", g)
    End Sub

    Protected Sub ltbnStdFinStatement_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g() As String = getqString(False)
        Alert.ShowReport("FinancialStatus", g)
    End Sub


    Protected Sub lbtnstdPmnts_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim g() As String = getqString(False)
        Alert.ShowReport("Payments", g)
    End Sub


    Protected Sub lbtnstdBill_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The bill needs year, boarding status and class, checked in that order; the first missing
        ' one shows a message, and for year and boarding it also moves focus to that list.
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
        If String.IsNullOrEmpty([Class]) Then
            Alert.Show("Student do not have any class informaiton for the academic year/term specified!")
            Exit Sub
        End If
        Dim g() As String = getqString(False)
        Alert.ShowReport("StdBill", g)
    End Sub

    Protected Sub lbtnStdPermit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passes True, but the parameters are still built from the same selections as the other
        ' reports.
        Dim g() As String = getqString(True)
        Alert.ShowReport("Permit", g)
    End Sub
End Class

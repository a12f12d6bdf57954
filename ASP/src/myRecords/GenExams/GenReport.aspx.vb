' Fills four cascading drop-downs for a general exam report, with every query scoped to the
' current user's school. On first load, loadCombo fills the class and academic year lists and then
' calls fillTerm, which fills the terms and calls fillExam. Each postback from the year list or
' the term list reruns the part of that chain below it. The link button collects the selected
' term, class and exam and passes them to the "geClasspos" report.
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Utilities

Public Class myRecords_GenExams_GenReport : Inherits BasePage : Implements IRequiresSessionState

    Protected hdnClassID As HiddenField
    Protected lblError As Label
    Protected pnlError As Panel
    Protected Label2 As Label
    Protected dopClass As DropDownList
    Protected RequiredFieldValidator2 As RequiredFieldValidator
    Protected drpCurrentAcademicYear As DropDownList
    Protected drpCurrentTerm As DropDownList
    Protected dopGenExam As DropDownList
    Protected lbtnClass As LinkButton
    Protected pnlClassDetails As Panel

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Lists are filled only on the first request; on postbacks their items and selections come
        ' back from view state, so the user's choices survive.
        If Not IsPostBack Then

            loadCombo()

        End If


    End Sub
    Private Sub loadCombo()
        Dim User As New GetUser
        Dim SchoolID, sql, sqlYear As String
        SchoolID = User.SchoolID


        sql = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & SchoolID & "'"

        ' Sorting by IsCurrent descending puts the current year at the top, so that it becomes the
        ' default selection that fillTerm reads.
        sqlYear = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & SchoolID & "' order by IsCurrent desc"

        Dim ut As New Utils
        ut.PopulateCombos(dopClass, sql)

        ' The year list has to be filled before fillTerm, because the term query uses
        ' drpCurrentAcademicYear.SelectedValue.
        ut.PopulateCombos(drpCurrentAcademicYear, sqlYear)

        fillTerm()

    End Sub
    Private Sub fillTerm()

        Dim sql As String
        Dim ut As New Utils

        ' If no year is selected, SelectedValue is an empty string, so the query matches YearID =
        ' '' and the term list comes out empty.
        sql = " Select TermID,TermName from velveria.Term where YearID= '" & drpCurrentAcademicYear.SelectedValue & "' and SchoolID = '" & (New GetUser).SchoolID & "' order by IsCurrent desc"
        ut.PopulateCombos(drpCurrentTerm, sql)
        ' Called only after drpCurrentTerm has been filled, so that fillExam reads the newly
        ' selected term and not the previous one.
        fillExam()

    End Sub
    Private Sub fillExam()
        Dim sql As String
        Dim ut As New Utils

        sql = " Select ExamID,ExamName from velveria.GenExamSetup where TermID= '" & drpCurrentTerm.SelectedValue & "' and SchoolID = '" & (New GetUser).SchoolID & "' order by ExamID"

        ut.PopulateCombos(dopGenExam, sql)

    End Sub

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Copies the chosen class ID into the hidden field; choosing the "-" placeholder stores an
        ' empty string.
        hdnClassID.Value = dopClass.SelectedValue
    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        fillTerm()
    End Sub

    Private Sub fillClass()
        Dim ut As New Utils


        Dim sql As String = " Select distinct c.ClassID,c.ClassName from velveria.TeacherSubjects c" & _
                        "   where SchoolID = '" & (New GetUser).SchoolID & "' And c.YearID='" & drpCurrentAcademicYear.SelectedValue & "'"


        dopClass.Items.Clear()
        Dim defaultItem As New ListItem("-")
        defaultItem.Value = ""

        dopClass.Items.Add(defaultItem)

        ut.PopulateCombos(dopClass, sql)


    End Sub

    Protected Sub drpCurrentTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillExam()
    End Sub

    Protected Sub lbtnClass_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TermID, ClassID, ExamID As String
        TermID = drpCurrentTerm.SelectedValue
        ClassID = dopClass.SelectedValue
        ExamID = dopGenExam.SelectedValue

        Dim myArgs(2) As String


        myArgs(0) = "TermID=" & TermID
        myArgs(1) = "ClassID=" & ClassID
        ' The exam ID goes under the key Descr; for example, term 5, class 12 and exam 3 give
        ' "TermID=5", "ClassID=12" and "Descr=3".
        myArgs(2) = "Descr=" & ExamID

        Alert.ShowReport("geClasspos", myArgs)

    End Sub

End Class

' Builds a downloadable Excel assessment template for one class, subject, term and academic year
' of the user's school. Page load fills the class and year lists, then the terms of the selected
' year. Changing the class reloads its subjects, and changing the year reloads its terms. On
' Continue, the class's exam types, its students and their existing marks are written into an
' in-memory copy of a workbook template, which is streamed to the browser as an .xls attachment.
' If there are no exam types or no students, or if any exception occurs, a message is shown in the
' error panel instead.
Imports System.IO
Imports System.Web.UI.WebControls
Imports VelveRia.Classes.Data

Partial Public Class myRecords_Classes_DownloadAssTemplate
    Inherits VelveRia.Classes.Utilities.BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Not IsPostBack) Then
            Call Me.loadCombo()
        End If
    End Sub
#Region "fill combos"
    Private Sub loadCombo()
        Dim qry As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" + (New VelveRia.Classes.Utilities.GetUser()).SchoolID + "'"
        ' The current year is ordered first. fillTerm must run after this list is filled because
        ' it reads the year's selected value.
        Dim ay As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" + (New VelveRia.Classes.Utilities.GetUser()).SchoolID + "' order by IsCurrent desc"
        Dim fill As New VelveRia.Classes.Utilities.Utils
        fill.PopulateCombos(dopClass, qry)
        fill.PopulateCombos(drpCurrentAcademicYear, ay)
        Call Me.fillTerm()
    End Sub
    Private Sub fillTerm()
        Dim fill As New VelveRia.Classes.Utilities.Utils
        ' Single quotes in the year value are doubled before it goes into the SQL text. Terms are
        ' also ordered with the current one first.
        Dim AwardsTerm As String = " Select TermID,TermName from velveria.Term where  YearID= '" + Me.drpCurrentAcademicYear.SelectedValue.Replace("'", "''") + "' and SchoolID = '" + (New VelveRia.Classes.Utilities.GetUser()).SchoolID + "' order by IsCurrent desc"
        fill.PopulateCombos(Me.drpCurrentTerm, AwardsTerm)
    End Sub

#End Region

    'fill subjects

    Private Sub fillSubjects()
        Dim qry As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID where c.ClassID='" + Me.dopClass.SelectedValue.Replace("'", "''") + "' and c.SchoolID = '" + (New VelveRia.Classes.Utilities.GetUser()).SchoolID + "'"

        Dim fill As New VelveRia.Classes.Utilities.Utils


        ' The list is emptied so that subjects from the previously selected class don't remain
        ' after the new class's subjects are loaded.
        dopSubject.Items.Clear()
        fill.PopulateCombos(dopSubject, qry)

    End Sub
    'fill subject based on class
    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Call fillSubjects()
    End Sub


    'generate excel file for the selected class
    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Hides any error left from a previous attempt before trying again.
        pnlError.Visible = False
        Dim cm As New VelveRia.Classes.Utilities.ClassesManager
        Try
            ' Exam types drive the column layout: the sheet gets one score column per row of this
            ' table.
            Dim dtType As DataTable = cm.getExamTypes(dopClass.SelectedValue)


            If dtType.Rows.Count > 0 Then


                ' Only the first exam type's ID is used to fetch the student rows. Marks for every
                ' type are fetched per student further down.
                Dim dt As DataTable = cm.getAssessment(dopClass.SelectedValue, dtType.Rows(0)("ExamTypeID").ToString, dopSubject.SelectedValue, drpCurrentTerm.SelectedValue)
                If dt.Rows.Count > 0 Then
                    Dim schoolName As String = cm.getSchoolName()
                    Dim SubjectTeacher As String = ""
                    Dim TeacherID As String = ""
                    Dim TermAccYearID As String = ""
                    ' If one of these lookups throws, the lookups after it are skipped, their
                    ' values stay empty strings, and the template is still produced.
                    Try
                        SubjectTeacher = cm.getSubjectTeacher(dopClass.SelectedValue, dopSubject.SelectedValue)
                        TeacherID = cm.getSubjectTeacherID(dopClass.SelectedValue, dopSubject.SelectedValue)
                        TermAccYearID = VelveRia.Classes.Utilities.FieldNames.TermAccYearID(drpCurrentTerm.SelectedValue)

                    Catch
                    End Try
                    Dim hssfworkbook As NPOI.HSSF.UserModel.HSSFWorkbook
                    ' The template file is closed when Using ends. All edits go to the in-memory
                    ' workbook, and the template on disk is never written.
                    Using fs As New System.IO.FileStream(Server.MapPath("../../Excel/ClassAssessment.xls"), FileMode.Open, FileAccess.Read)
                        hssfworkbook = New NPOI.HSSF.UserModel.HSSFWorkbook(fs, False)
                    End Using
                    Dim sheetOne As NPOI.HSSF.UserModel.HSSFSheet = hssfworkbook.GetSheet("Sheet1")

                    ' Rows 0, 2, 3 and 4 carry the visible heading. Row 1 holds the matching IDs
                    ' in columns 0 to 4, and that row is hidden later.
                    sheetOne.GetRow(0).GetCell(0).SetCellValue(schoolName)
                    sheetOne.GetRow(2).GetCell(2).SetCellValue(drpCurrentAcademicYear.SelectedItem.Text)
                    sheetOne.GetRow(2).GetCell(5).SetCellValue(drpCurrentTerm.SelectedItem.Text)
                    sheetOne.GetRow(3).GetCell(2).SetCellValue(dopClass.SelectedItem.Text)
                    sheetOne.GetRow(3).GetCell(5).SetCellValue(dopSubject.SelectedItem.Text)
                    sheetOne.GetRow(4).GetCell(2).SetCellValue(SubjectTeacher)
                    sheetOne.GetRow(1).GetCell(0).SetCellValue(TermAccYearID)
                    sheetOne.GetRow(1).GetCell(1).SetCellValue(drpCurrentTerm.SelectedValue)
                    sheetOne.GetRow(1).GetCell(2).SetCellValue(dopClass.SelectedValue)
                    sheetOne.GetRow(1).GetCell(3).SetCellValue(dopSubject.SelectedValue)
                    sheetOne.GetRow(1).GetCell(4).SetCellValue(TeacherID)


                    'ExamType for the class
                    Dim Examtypecount As Integer = 0
                    ' Exam type columns start at column 5. Row 1 gets each type's first field and
                    ' row 6 its second, so three types fill columns 5, 6 and 7.
                    Dim ExamtypeCellCount As Integer = 5
                    While Examtypecount < dtType.Rows.Count
                        sheetOne.GetRow(1).CreateCell(ExamtypeCellCount).SetCellValue(dtType.Rows(Examtypecount).Item(0).ToString)
                        sheetOne.GetRow(6).CreateCell(ExamtypeCellCount).SetCellValue(dtType.Rows(Examtypecount).Item(1).ToString)
                        Examtypecount = Examtypecount + 1
                        ExamtypeCellCount = ExamtypeCellCount + 1
                    End While
                    Dim cnt As Integer = 0
                    ' Student rows start at row 7. For the third student (cnt = 2), the row index
                    ' is 9 and column 0 shows "[3]", followed by the ID and name in columns 1 and
                    ' 2.
                    Dim cell As Integer = 7
                    While cnt < dt.Rows.Count
                        Dim row1 As NPOI.HSSF.UserModel.HSSFRow = sheetOne.CreateRow(cell)
                        row1.CreateCell(0).SetCellValue("[" & (cnt + 1).ToString & "]")

                        row1.CreateCell(1).SetCellValue(dt.Rows(cnt).Item("StudentID").ToString)
                        row1.CreateCell(2).SetCellValue(dt.Rows(cnt).Item("StudentName").ToString)
                        Dim scoreCount As Integer = 0
                        Dim scoreCellCount As Integer = 5
                        While scoreCount < dtType.Rows.Count
                            ' Scores start at column 5 so they line up under the exam type
                            ' headers. getStudentMark is called once per student per type, so 30
                            ' students and 3 types make 90 calls.
                            row1.CreateCell(scoreCellCount).SetCellValue(cm.getStudentMark(dt.Rows(cnt).Item("StudentID").ToString, dopClass.SelectedValue, dtType.Rows(scoreCount).Item(0).ToString, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue))
                            scoreCount = scoreCount + 1
                            scoreCellCount = scoreCellCount + 1

                        End While
                        cnt = cnt + 1
                        cell = cell + 1

                    End While
                    ' Hiding row 1 keeps the IDs in the file while keeping them out of sight of
                    ' whoever fills in the marks.
                    sheetOne.GetRow(1).ZeroHeight = True
                    Dim stream As New MemoryStream()
                    hssfworkbook.Write(stream)
                    Dim memory As MemoryStream = stream
                    ExportDataTableToExcel(memory, drpCurrentAcademicYear.SelectedItem.Text + "_" + drpCurrentTerm.SelectedItem.Text + "_" + dopSubject.SelectedItem.Text + "_" + dopClass.SelectedItem.Text + ".xls")


                Else
                    pnlError.Visible = True
                    lblError.Text = "No Students found for the selected class or subject for this academic year"
                    ' Leaves before anything is streamed, so the page re-renders with the message.
                    Exit Sub
                End If
            Else
                pnlError.Visible = True
                lblError.Text = "No Exam types found for the selected class"

            End If
        Catch

            pnlError.Visible = True
            ' Any exception from the lookups, from reading the template or from writing cells ends
            ' here with one general message.
            lblError.Text = "Error Occured in generating the template. Please check the following<br>School Name Exists,Subject Teacher Exists"
        End Try

    End Sub

    Public Shared Sub ExportDataTableToExcel(ByVal memoryStream As MemoryStream, ByVal fileName As String)

        ' The method is Shared, so it takes the response from the current HttpContext rather than
        ' from the page instance.
        Dim Response As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
        Response.ContentType = "application/vnd.ms-excel"
        Response.AddHeader("Content-Disposition", String.Format("attachment;filename=""{0}""", fileName))
        ' Clear empties only the buffered content, so the headers set above still go out with the
        ' workbook bytes.
        Response.Clear()
        Response.BinaryWrite(memoryStream.ToArray())
        ' End stops the rest of the page from running, so no page markup follows the file.
        Response.End()


    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Call Me.fillTerm()

    End Sub
    Private Sub fillClass()

        ' Rebuilds the class list from the distinct classes in TeacherSubjects for the selected
        ' year, with a leading "-" item whose value is empty.
        Dim qry As String = " Select distinct c.ClassID,c.ClassName from velveria.TeacherSubjects c   where SchoolID = '" + (New VelveRia.Classes.Utilities.GetUser()).SchoolID + "' And c.YearID='" & drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "'"

        Dim fill As New VelveRia.Classes.Utilities.Utils

        dopClass.Items.Clear()

        Dim newItem As New ListItem("-", "")
        dopClass.Items.Add(newItem)

        fill.PopulateCombos(dopClass, qry)


    End Sub
End Class

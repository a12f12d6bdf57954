Imports VelveRia.Classes.Utilities
Imports System.IO
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI.WebControls
Imports NPOI.HSSF.UserModel
Imports NPOI.POIFS.FileSystem
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Page where staff pick a class, academic year, term and general exam, then receive a marks
''' workbook filled with school details, pupils and any recorded marks.
''' </summary>
Public Class myRecords_GenExams_Download
    Inherits BasePage
    Implements IRequiresSessionState

    ''' <summary>
    ''' Lists are filled only on the first load, because refilling them on postback would reset the
    ''' choices already made.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsPostBack = False Then

            loadCombo()

        End If
    End Sub
    ''' <summary>
    ''' Years must load first, because terms are queried by the selected year and exams by the
    ''' selected term. Years are sorted so the current one comes first.
    ''' </summary>
    Private Sub loadCombo()
        Dim SQLcmd As String = " Select ClassID,ClassName from velveria.Classes where SchoolID = '" & New GetUser().SchoolID & "'"
        Dim SQLYR As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent desc"

        Dim ut As New Utils()
        ut.PopulateCombos(dopClass, SQLcmd)
        ut.PopulateCombos(drpCurrentAcademicYear, SQLYR)

        fillTerm()

    End Sub
    Private Sub fillTerm()
        Dim ut As New Utils()
        ' Single quotes in the selected value are doubled so the value stays inside the quoted
        ' literal.
        Dim SQLYR As String = " Select TermID,TermName from velveria.Term where YearID= '" & drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "' order by IsCurrent desc"
        ut.PopulateCombos(drpCurrentTerm, SQLYR)
        fillExam()
    End Sub
    Private Sub fillExam()
        Dim b As New Utils()
        Dim SQLstm3 As String = " Select ExamID,ExamName from velveria.GenExamSetup where TermID= '" & drpCurrentTerm.SelectedValue.Replace("'", "''") & "' and SchoolID = '" & New GetUser().SchoolID & "' order by ExamID"
        b.PopulateCombos(dopGenExam, SQLstm3)
    End Sub
    ''' <summary>
    ''' Keeps hdnClassID equal to the chosen class after every change.
    ''' </summary>
    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.hdnClassID.Value = Me.dopClass.SelectedValue
    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        pnlError.Visible = False
        Dim ClassM As New ClassesManager()
        Try
            Dim dt As DataTable = ClassM.getGenExams(drpCurrentTerm.SelectedValue, dopGenExam.SelectedValue)

            If dt.Rows.Count > 0 Then
                ' The pupil list is fetched for the exam ID found in the first row of dt.
                Dim dt_Class As DataTable = ClassM.getGenAssessment(dopClass.SelectedValue, dt.Rows(0)("ExamID").ToString, drpCurrentTerm.SelectedValue)

                If dt_Class.Rows.Count > 0 Then

                    Dim sName As String = ClassM.getSchoolName()
                    Dim Std As String = ""
                    ' If this lookup throws, Std stays empty and the workbook is still produced.
                    Try
                        Std = FieldNames.TermAccYearID(Me.drpCurrentTerm.SelectedValue)
                    Catch
                    End Try

                    Dim hssfworkbook As HSSFWorkbook = Nothing
                    Using fs As New FileStream(Server.MapPath("../../Excel/GenAssessment.xls"), FileMode.Open, FileAccess.Read)
                        hssfworkbook = New HSSFWorkbook(fs, False)
                    End Using

                    Dim sheet As HSSFSheet = hssfworkbook.GetSheet("Sheet1")

                    ' The template fixes these positions. Row 0 holds the school name, rows 2 and
                    ' 3 hold the chosen names, and row 1 holds the raw IDs. Row 1 is hidden before
                    ' the workbook is written.
                    sheet.GetRow(0).GetCell(0).SetCellValue(sName)
                    sheet.GetRow(2).GetCell(2).SetCellValue(Me.drpCurrentAcademicYear.SelectedItem.Text)
                    sheet.GetRow(2).GetCell(4).SetCellValue(Me.drpCurrentTerm.SelectedItem.Text)
                    sheet.GetRow(3).GetCell(2).SetCellValue(Me.dopClass.SelectedItem.Text)
                    sheet.GetRow(3).GetCell(4).SetCellValue(Me.dopGenExam.SelectedItem.Text)
                    sheet.GetRow(1).GetCell(0).SetCellValue(Std)
                    sheet.GetRow(1).GetCell(1).SetCellValue(Me.drpCurrentTerm.SelectedValue)
                    sheet.GetRow(1).GetCell(2).SetCellValue(Me.dopClass.SelectedValue)
                    sheet.GetRow(1).GetCell(3).SetCellValue(Me.dopGenExam.SelectedValue)

                    Dim i As Integer = 0
                    Dim ct As Integer = 4

                    Dim ScoreType As String

                    ' One "Marked Over" header per row of dt goes into row 6, starting at column
                    ' 4. For example, three rows fill columns 4, 5 and 6.
                    While i < dt.Rows.Count

                        ScoreType = "Marked Over (" + dt.Rows(i).Item(4).ToString + ")"

                        sheet.GetRow(6).CreateCell(ct).SetCellValue(ScoreType)

                        i = i + 1
                        ct = ct + 1

                    End While

                    i = 0
                    ' Pupil rows start at row 7, directly below the header row.
                    ct = 7


                    While i < dt_Class.Rows.Count

                        Dim row1 As HSSFRow = sheet.CreateRow(ct)

                        row1.CreateCell(0).SetCellValue("[" + (i + 1).ToString + "]")
                        row1.CreateCell(1).SetCellValue(dt_Class.Rows(i).Item("StudentID").ToString)
                        row1.CreateCell(2).SetCellValue(dt_Class.Rows(i).Item("StudentName").ToString)
                        Dim p As Integer = 0
                        Dim count As Integer = 4


                        ' Mark columns also start at 4 and walk dt in the same order as the
                        ' headers, so each mark sits under its own header. This means one lookup
                        ' per pupil per row of dt: 30 pupils and 3 rows make 90 calls.
                        While p < dt.Rows.Count

                            row1.CreateCell(count).SetCellValue(ClassM.getStudentGenMark(dt_Class.Rows(i).Item("StudentID").ToString, dopClass.SelectedValue, dt.Rows(p).Item(1).ToString, drpCurrentTerm.SelectedValue))

                            p = p + 1
                            count = count + 1
                        End While

                        i = i + 1
                        ct = ct + 1
                    End While
                    sheet.GetRow(1).ZeroHeight = True

                    Dim file As New MemoryStream()
                    hssfworkbook.Write(file)

                    ' Class "JSS 1" with exam "Mid Term, 1" gives "JSS 1_Mid_Term_1.xls". Only the
                    ' exam part passes through getFileName.
                    ExportDataTableToExcel(file, dopClass.SelectedItem.Text + "_" + getFileName(dopGenExam.SelectedItem.Text) + ".xls")


                Else
                    pnlError.Visible = True
                    lblError.Text = "No Students found for the selected class for this academic year"

                End If
            Else
                pnlError.Visible = True
                lblError.Text = "No General Exam set for this Term"
            End If

        Catch
            ' Response.End raises ThreadAbortException, which also lands in this Catch. The
            ' exception is rethrown after the block, so this message is never sent with a finished
            ' download.
            pnlError.Visible = True
            lblError.Text = "Error Occured in generating the template. Please check and try again <br>"
        End Try

    End Sub
    ''' <summary>
    ''' Removes commas and turns spaces into underscores. For example, "Mid Term, 1" becomes
    ''' "Mid_Term_1".
    ''' </summary>
    Private Function getFileName(ByVal s As String) As String
        Dim str As String = s.Replace(",", "")
        str = str.Replace(" ", "_")
        Return str
    End Function
    Public Shared Sub ExportDataTableToExcel(ByVal memoryStream As MemoryStream, ByVal fileName As String)

        Dim response As HttpResponse = HttpContext.Current.Response
        response.ContentType = "application/vnd.ms-excel"
        response.AddHeader("Content-Disposition", String.Format("attachment;filename=""{0}""", fileName))
        ' Clear empties only the buffered body, so the headers set above are kept.
        response.Clear()

        response.BinaryWrite(memoryStream.ToArray())
        ' Ends the request so that no page markup is appended after the workbook bytes.
        response.[End]()

    End Sub

    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
    End Sub
    Private Sub fillClass()

        Dim SQLcmd As String = " Select distinct c.ClassID,c.ClassName from velveria.TeacherSubjects c   where SchoolID = '" & New GetUser().SchoolID & "' And c.YearID='" & Me.drpCurrentAcademicYear.SelectedValue.Replace("'", "''") & "'"

        Dim ut As New Utils()
        Me.dopClass.Items.Clear()
        Dim lt As New System.Web.UI.WebControls.ListItem("-", "")
        Me.dopClass.Items.Add(lt)
        ut.PopulateCombos(dopClass, SQLcmd)

    End Sub

    ''' <summary>
    ''' A term change refreshes only the exam list. The class and year lists are left unchanged.
    ''' </summary>
    Protected Sub drpCurrentTerm_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillExam()
    End Sub

End Class

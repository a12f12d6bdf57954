' Lets a teacher pick an academic year, term, class and subject, then builds an Excel assessment
' sheet from a stored .xls template and sends it to the browser as a download. The year, term,
' class and subject lists are filled by SQL built from the current user's school and teacher IDs,
' with quotes doubled by SqlText, and changing the year or class refreshes the dependent lists. On
' Continue, ClassesManager supplies the class's exam types and student rows, which fill the
' template's header cells, one column per exam type and one row per student with marks. A hidden
' row carries the raw IDs, and the workbook is written to memory and streamed as an attachment.
Imports System.Data.OleDb
Imports System.IO
Imports System.Web
Imports System.Data
Imports VelveRia.Classes.Utilities
Imports VelveRia.Classes
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System
Imports System.Web.Security
Imports System.Web.UI.HtmlControls
Imports NPOI
Imports NPOI.HSSF.UserModel
Imports NPOI.POIFS.FileSystem
Imports NPOI.SS.UserModel

Public Class myTeacher_Classes_DownloadAssTemplate
    Inherits BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected hdnStudentID As System.Web.UI.WebControls.HiddenField
    Protected hdnClassID As System.Web.UI.WebControls.HiddenField
    Protected lblError As System.Web.UI.WebControls.Label
    Protected pnlError As System.Web.UI.WebControls.Panel
    Protected Label2 As System.Web.UI.WebControls.Label
    Protected dopClass As System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator2 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected Label1 As System.Web.UI.WebControls.Label
    Protected dopSubject As System.Web.UI.WebControls.DropDownList
    Protected RequiredFieldValidator4 As System.Web.UI.WebControls.RequiredFieldValidator
    Protected drpCurrentAcademicYear As System.Web.UI.WebControls.DropDownList
    Protected drpCurrentTerm As System.Web.UI.WebControls.DropDownList
    Protected btnContinue As System.Web.UI.WebControls.Button
    Protected pnlClassDetails As System.Web.UI.WebControls.Panel

#Region "Page Events"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Lists are filled only on the first request, so postbacks do not reload them over the
        ' user's selections.
        If Not IsPostBack Then

            loadCombo()


        End If

    End Sub

#End Region


#Region "LoadCombo"

    Private Sub loadCombo()


        ' DISTINCT collapses a class the teacher has several CurrentTeachers rows for into one
        ' entry.
        Dim sSQLClass As String = " Select distinct c.ClassID,c.ClassName from velveria.Classes c inner join velveria.CurrentTeachers t on t.Class_ID=c.ClassID " _
                                  & " where SchoolID = '" & SqlText(New GetUser().SchoolID) & "' and t.Teacher_ID='" & SqlText(New GetUser().GetCurrent) & "'"
        ' Ordering by IsCurrent descending puts the year flagged current at the top of the list.
        Dim sSQLYear As String = " Select YearID,AcademicYear from velveria.SchoolYear where SchoolID = '" & SqlText(New GetUser().SchoolID) & "' order by IsCurrent desc"

        Dim academicUtil As New Utils
        academicUtil.PopulateCombos(dopClass, sSQLClass)

        academicUtil.PopulateCombos(drpCurrentAcademicYear, sSQLYear)


        ' fillTerm reads the year list's selected value, so it must run after that list is
        ' populated.
        fillTerm()

    End Sub

#End Region

#Region "FillCombos"

    Private Sub fillTerm()

        Dim academicUtil As New Utils
        Dim SSQLTerm As String = " Select TermID,TermName from velveria.Term where  YearID= '" & SqlText(drpCurrentAcademicYear.SelectedValue) & "' and SchoolID = '" & SqlText(New GetUser().SchoolID) & "' order by IsCurrent desc"


        academicUtil.PopulateCombos(drpCurrentTerm, SSQLTerm)

    End Sub

    Private Sub fillSubjects()



        ' The joins keep only subjects that are both assigned to the selected class and taught by
        ' the current teacher in that class.
        Dim sSQLSubjects As String = "select s.SubjectID,s.SubjectName from velveria.Subjects s inner join velveria.ClassSubject c on c.SubjectID=s.SubjectID inner join velveria.CurrentTeachers t on t.Course_ID=c.SubjectID and t.Class_ID=c.ClassID " _
                                     & " where c.ClassID='" & SqlText(dopClass.SelectedValue) & "' and c.SchoolID = '" & SqlText(New GetUser().SchoolID) & "' and t.Teacher_ID='" & SqlText(New GetUser().GetCurrent) & "'"


        Dim academicUtil As New Utils
        ' The list is emptied first so it holds only the subjects of the class now selected.
        dopSubject.Items.Clear()
        academicUtil.PopulateCombos(dopSubject, sSQLSubjects)


    End Sub

#End Region

#Region "SelectedIndex Changed"

    Protected Sub dopClass_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        fillSubjects()

    End Sub


    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Hides any error left from an earlier attempt.
        pnlError.Visible = False
        Dim classmanager As New ClassesManager
        Try



            'Get the examtypes for the selected class
            Dim dt As DataTable = classmanager.getExamTypes(dopClass.SelectedValue)
            ' Only the first exam type's ID is passed when fetching the student rows.
            If dt.Rows.Count > 0 Then
                'Check if  we have the students in the class
                Dim Students As DataTable = classmanager.getAssessment(dopClass.SelectedValue, dt.Rows(0).Item("ExamTypeID").ToString, dopSubject.SelectedValue, drpCurrentTerm.SelectedValue)
                If Students.Rows.Count > 0 Then
                    Dim sName As String = classmanager.getSchoolName()
                    Dim sTeacher As String = ""
                    Dim sTeacherID As String = ""
                    Dim sTermID As String = ""
                    ' A failed teacher or term lookup is swallowed, leaving an empty string, so
                    ' the template is still produced.
                    Try
                        sTeacher = classmanager.getSubjectTeacher(dopClass.SelectedValue, dopSubject.SelectedValue)
                        sTeacherID = classmanager.getSubjectTeacherID(dopClass.SelectedValue, dopSubject.SelectedValue)

                        sTermID = FieldNames.TermAccYearID(drpCurrentTerm.SelectedValue)
                    Catch

                    End Try
                    Dim workbook As HSSFWorkbook
                    ' The template is opened read-only and the stream is closed once the workbook
                    ' is loaded into memory, so the stored file is never changed.
                    Using fs As FileStream = New FileStream(Server.MapPath("../../Excel/ClassAssessment.xls"), FileMode.Open, FileAccess.Read)
                        workbook = New HSSFWorkbook(fs, False)
                    End Using
                    ' Cells are addressed zero-based at fixed positions, and GetRow/GetCell only
                    ' find cells that already exist in the template. A missing one fails and falls
                    ' to the outer Catch.
                    Dim sheet As HSSFSheet = workbook.GetSheet("Sheet1")
                    sheet.GetRow(0).GetCell(0).SetCellValue(sName)
                    sheet.GetRow(2).GetCell(2).SetCellValue(drpCurrentAcademicYear.SelectedItem.Text)
                    sheet.GetRow(2).GetCell(5).SetCellValue(drpCurrentTerm.SelectedItem.Text)
                    sheet.GetRow(3).GetCell(2).SetCellValue(dopClass.SelectedItem.Text)
                    sheet.GetRow(3).GetCell(5).SetCellValue(dopSubject.SelectedItem.Text)
                    sheet.GetRow(4).GetCell(2).SetCellValue(sTeacher)
                    ' Row 1 holds the term-year, term, class, subject and teacher IDs, and is
                    ' hidden before download.
                    sheet.GetRow(1).GetCell(0).SetCellValue(sTermID)
                    sheet.GetRow(1).GetCell(1).SetCellValue(drpCurrentTerm.SelectedValue)
                    sheet.GetRow(1).GetCell(2).SetCellValue(dopClass.SelectedValue)
                    sheet.GetRow(1).GetCell(3).SetCellValue(dopSubject.SelectedValue)
                    sheet.GetRow(1).GetCell(4).SetCellValue(sTeacherID)


                    'Fill the Exam Type
                    Dim x As Integer = 0
                    Dim y As Integer = 5
                    While x < dt.Rows.Count
                        sheet.GetRow(1).CreateCell(y).SetCellValue(dt.Rows(x).Item(0).ToString)
                        sheet.GetRow(6).CreateCell(y).SetCellValue(dt.Rows(x).Item(1).ToString)

                        x = x + 1

                        y = y + 1
                    End While



                    Dim j As Integer = 0
                    ' Student rows start at row 7, just below the headers, so row = j + 7. The
                    ' third student (j = 2) lands on row 9, labelled "[3]".
                    Dim i As Integer = 7


                    While (j < Students.Rows.Count)

                        Dim dataRow As HSSFRow = sheet.CreateRow(i)

                        dataRow.CreateCell(0).SetCellValue("[" & (j + 1).ToString & "]")

                        dataRow.CreateCell(1).SetCellValue(Students.Rows(j).Item("StudentID").ToString)

                        dataRow.CreateCell(2).SetCellValue(Students.Rows(j).Item("StudentName").ToString)

                        'Fill the Exam Marks according to the students
                        Dim a As Integer = 0
                        ' Column b = 5 + a, so each mark sits under the header of exam type a.
                        Dim b As Integer = 5

                        While a < dt.Rows.Count
                            ' One getStudentMark call is made per student per exam type.
                            dataRow.CreateCell(b).SetCellValue(classmanager.getStudentMark(Students.Rows(j).Item("StudentID").ToString, dopClass.SelectedValue, dt.Rows(a).Item(0).ToString, drpCurrentTerm.SelectedValue, dopSubject.SelectedValue))
                            a = a + 1
                            b = b + 1

                        End While


                        j = j + 1
                        i = i + 1

                    End While
                    ' The ID row is hidden rather than removed, so its values stay in the file.
                    sheet.GetRow(1).ZeroHeight = True
                    Dim memoryStream As New MemoryStream()
                    workbook.Write(memoryStream)
                    ' The file name joins the year, term, subject and class texts with
                    ' underscores.
                    ExportDataTableToExcel(memoryStream, "" & drpCurrentAcademicYear.SelectedItem.Text & "_" & drpCurrentTerm.SelectedItem.Text & "_" & dopSubject.SelectedItem.Text & "_" & dopClass.SelectedItem.Text & ".xls")
                Else
                    pnlError.Visible = True
                    lblError.Text = "No Students found for the selected class or subject for this academic year"

                End If


            Else
                pnlError.Visible = True
                lblError.Text = "No Exam types found for the selected class"
            End If
        Catch

            ' Any failure in the steps above, including a template cell that does not exist, ends
            ' here.
            pnlError.Visible = True
            lblError.Text = "Error Occured in generating the template. Please check the following<br>School Name Exists,Subject Teacher Exists"

        End Try

    End Sub
    ''' <summary>
    ''' Works through HttpContext.Current, so it can only run during a web request.
    ''' </summary>
    Public Shared Sub ExportDataTableToExcel(ByVal memoryStream As System.IO.MemoryStream, ByVal fileName As String)
        Dim response As HttpResponse = System.Web.HttpContext.Current.Response
        response.ContentType = "application/vnd.ms-excel"
        response.AddHeader("Content-Disposition", String.Format("attachment;filename=""{0}""", fileName))

        ' Clear drops buffered page output but keeps the headers set above, so only the workbook
        ' bytes are sent.
        response.Clear()
        response.BinaryWrite(memoryStream.ToArray())
        ' End stops further page processing, so no page markup follows the file.
        response.[End]()

    End Sub


    ''' <summary>
    ''' Terms and classes are reloaded for the new year, then subjects for whichever class is
    ''' selected after that reload.
    ''' </summary>
    Protected Sub drpCurrentAcademicYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        fillTerm()
        fillClass()
        fillSubjects()
    End Sub


#End Region

    ''' <summary>
    ''' Unlike loadCombo, classes come from TeacherSubjects filtered by the selected year.
    ''' </summary>
    Private Sub fillClass()
        Dim sSQL As String = " Select distinct c.ClassID,c.ClassName from velveria.TeacherSubjects c   " _
                                     & " where SchoolID = '" & SqlText(New GetUser().SchoolID) & "' and c.TeacherID='" & SqlText(New GetUser().GetCurrent) & "' and c.YearID='" & SqlText(drpCurrentAcademicYear.SelectedValue) & "'"

        Dim academicUtil As New Utils

        dopClass.Items.Clear()

        ' A "-" entry with an empty value is added before the database rows.
        Dim lt As New ListItem("-", "")
        dopClass.Items.Add(lt)

        academicUtil.PopulateCombos(dopClass, sSQL)
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its quoted SQL literal, e.g. it's becomes
    ''' it''s. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("'", "''")
    End Function

End Class

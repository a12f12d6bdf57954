' Takes an uploaded .xls mark sheet, reads its header IDs and mark columns with NPOI into the
' shared AutoAssessment table, and shows that table in a grid for checking. The steps run in order
' across postbacks. Load parses the file and stores the class, exam and term IDs in hidden fields.
' Continue saves the marks through AutoAssessment using those IDs. Confirm is made visible by a
' successful save and generates class positions and then level positions for the same IDs.
Imports VelveRia.Classes
Imports VelveRia
Imports VelveRia.Classes.Utilities
Imports System.Data
Imports NPOI.HSSF.UserModel
Imports System.IO
Imports NPOI.SS.UserModel
Imports System.Web.UI.WebControls

Partial Public Class myRecords_GenExams_upload
    Inherits VelveRia.Classes.Utilities.BasePage


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If AutoAssessment.SaveGenAssessment(hdnClassID.Value, hdnExamID.Value, hdnTermID.Value) Then
            Alert.Show("Marks Submited Successfully!")
            btnConfirm.Visible = True
        Else
            pnlError.Visible = True
            lblError.Text = "Unexpected error encountered in saving the info. Please check the file and try again"
        End If
    End Sub

    Private Sub fillData()
        Dim datatsble As DataTable = AutoAssessment.AssesmentTable
        grd.DataSource = datatsble
        grd.DataBind()
        ' A table with rows hides the upload panel and offers Continue; an empty one brings the
        ' upload panel back.
        If datatsble.Rows.Count > 0 Then
            btnContinue.Visible = True
            pnlUpload.Visible = False
        Else
            btnContinue.Visible = False
            pnlUpload.Visible = True
        End If
    End Sub

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As EventArgs)
        If fuAssessment.HasFile Then
            pnlError.Visible = False
            ' Only the content type reported with the upload is checked. Anything other than the
            ' old Excel type stops here with an error before the workbook is opened.
            If fuAssessment.PostedFile.ContentType = "application/vnd.ms-excel" Then
                fuAssessment.Visible = False
                btnLoad.Visible = False
                pnlClassDetails.Visible = True
            Else
                pnlError.Visible = True : lblError.Text = "Invalid File format" : Exit Sub
            End If
            Dim hssfworkbook As HSSFWorkbook = New HSSFWorkbook(fuAssessment.PostedFile.InputStream, False)
            Dim sheet As NPOI.HSSF.UserModel.HSSFSheet
            sheet = hssfworkbook.GetSheet("Sheet1")
            txtClass.Text = sheet.GetRow(3).GetCell(2).StringCellValue
            txtAccYear.Text = sheet.GetRow(2).GetCell(2).StringCellValue
            txtTerm.Text = sheet.GetRow(2).GetCell(4).StringCellValue
            txtExam.Text = sheet.GetRow(3).GetCell(4).StringCellValue
            ' Row 1 (zero-based) carries the IDs in its first four cells: account, term, class,
            ' exam. Rows 2 and 3 carry the labels shown in the text boxes.
            Dim classID As String = sheet.GetRow(1).GetCell(2).StringCellValue
            Dim TermID As String = sheet.GetRow(1).GetCell(1).StringCellValue
            Dim AccountID As String = sheet.GetRow(1).GetCell(0).StringCellValue
            Dim ExamID As String = sheet.GetRow(1).GetCell(3).StringCellValue
            hdnClassID.Value = classID
            hdnExamID.Value = ExamID
            hdnTermID.Value = TermID
            AutoAssessment.InitAssessmentTable()
            Dim i As Integer = 4
            ' Each text header in row 6, from column 4 on, adds one mark column. The first missing
            ' or unreadable header throws and ends the loop, leaving i at the first column past
            ' the last header.
            While True
                Try
                    AutoAssessment.AddColumn(sheet.GetRow(6).GetCell(i).StringCellValue)
                    AutoAssessment.AddExColumn(hdnExamID.Value)
                Catch
                    Exit While
                End Try
                i += 1
            End While
            Dim row As Integer = 7
            ' An upper bound of i-3 gives two slots for the student cells plus one per mark
            ' column. For example, headers in columns 4 to 6 stop the loop at i=7, so slots 0 to 4
            ' hold cells 1, 2, 4, 5 and 6.
            Dim objArray(i - 4 + 1) As String
            While True
                Try
                    objArray(0) = sheet.GetRow(row).GetCell(1).StringCellValue
                    objArray(1) = sheet.GetRow(row).GetCell(2).StringCellValue
                    Dim x As Integer = 4
                    Dim y As Integer = 2
                    While x < i : objArray(y) = sheet.GetRow(row).GetCell(x).NumericCellValue.ToString() : x += 1 : y += 1
                    End While
                    AutoAssessment.AddToList(objArray)

                Catch
                    ' The first row that fails to read ends the data, unless its cell 1 still
                    ' holds text. In that case the fault is a bad mark: the upload controls return
                    ' and fillData is skipped. Adding 1 to row turns the zero-based index into the
                    ' sheet's row number, so index 7 is reported as row 8.
                    If sheet.GetRow(row) IsNot Nothing AndAlso sheet.GetRow(row).GetCell(1) IsNot Nothing AndAlso sheet.GetRow(row).GetCell(1).ToString.Trim <> "" Then
                        pnlError.Visible = True : lblError.Text = "Invalid or missing mark in row " & (row + 1).ToString & ". Please check the file and try again"
                        fuAssessment.Visible = True : btnLoad.Visible = True : pnlClassDetails.Visible = False
                        Exit Sub
                    End If
                    Exit While
                End Try
                row += 1
            End While
            fillData()
        End If
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub

    Protected Sub btnConfirm_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim trm As New TerminalReportManager
        ' Level positions are attempted only after class positions succeed. On full success the
        ' refresh header reloads upload.aspx after one second.
        If trm.generateGenExClassPosition(hdnClassID.Value, hdnTermID.Value, hdnExamID.Value) Then
            If trm.generateGenExLevelPosition(hdnClassID.Value, hdnTermID.Value, hdnExamID.Value) Then
                Alert.Show("General Marks Confirmed!")
                Response.AddHeader("REFRESH", "1, url='upload.aspx'")
            Else
                Alert.Show("Error! Level Positions could not be generated!")
            End If
        Else
            Alert.Show("Error! Class Positions could not be generated!")
        End If
    End Sub

End Class

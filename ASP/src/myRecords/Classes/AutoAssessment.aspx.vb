' Imports marks for one class, subject and term from an uploaded .xls sheet, then saves and
' confirms them. btnLoad_Click reads the sheet's header and ID cells, keeps the IDs in view state,
' and fills the AutoAssessment table column by column and row by row; fillData binds it. The order
' is load, then btnContinue_Click to save, which reveals btnConfirm, whose click confirms using
' the same view-state IDs.
Imports System.Linq
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.IO
Imports VelveRia.Classes
Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Util
Imports NPOI.SS.UserModel
Imports VelveRia.Classes.Utilities


Partial Public Class myRecords_Classes_AutoAssessment
    Inherits VelveRia.Classes.Utilities.BasePage
    Implements System.Web.SessionState.IRequiresSessionState

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reads the IDs btnLoad_Click stored in view state; the confirm button appears only after a
    ''' successful save.
    ''' </summary>
    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim savedClassID As String = MyBase.ViewState("ClassID").ToString()
        Dim savedSubjectID As String = MyBase.ViewState("SubjectID").ToString()
        Dim savedTermID As String = MyBase.ViewState("TermID").ToString()
        If AutoAssessment.SaveAssessment(savedClassID, savedSubjectID, savedTermID) Then
            Utilities.Alert.Show("All Marks Submited Successfully!")
            btnConfirm.Visible = True
        Else
            pnlError.Visible = True
            lblError.Text = "Unexpected error encountered in saving the info. Please check the file and try again"
        End If
    End Sub

    ''' <summary>
    ''' Filled only while btnLoad_Click reads the sheet; the page object is rebuilt on each request,
    ''' so later handlers read the IDs back from view state.
    ''' </summary>
    Private ClassID As String = ""
    Private SubjectID As String = ""
    Private TermID As String = ""
    Private TeacherID As String = ""
    Private YearID As String = ""

    ''' <summary>
    ''' Splits on square brackets and drops empty pieces, e.g. "[A][B]" gives A and B.
    ''' </summary>
    Private Shared Function Explode(ByVal str As String) As String()
        Dim separators As String() = New String() {"[", "]"}
        Return str.Split(separators, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Any rows hide the upload panel and show Continue; an empty table brings the upload panel
    ''' back.
    ''' </summary>
    Private Sub fillData()
        Dim table As DataTable = AutoAssessment.AssesmentTable
        Me.grd.DataSource = table
        Me.grd.DataBind()

        If table.Rows.Count > 0 Then
            pnlUpload.Visible = False
            btnContinue.Visible = True
        Else
            pnlUpload.Visible = True
            btnContinue.Visible = False
        End If
    End Sub

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Me.fuAssessment.HasFile) Then
            Me.pnlError.Visible = False
            ' The browser-reported legacy Excel type is required, matching the HSSF reader below.
            If (Me.fuAssessment.PostedFile.ContentType = "application/vnd.ms-excel") Then
                Me.fuAssessment.Visible = False
                Me.btnLoad.Visible = False
                Me.pnlClassDetails.Visible = True
                Dim xBook As New HSSFWorkbook(Me.fuAssessment.PostedFile.InputStream, False)
                Dim xSheet As HSSFSheet = xBook.GetSheet("Sheet1")

                ' Indexes are zero-based, so GetRow(3).GetCell(2) is the fourth row, third column.
                ' Rows 2 to 4 hold display names; row 1 holds the IDs in columns 0 to 4: year,
                ' term, class, subject, teacher.
                Me.txtClass.Text = xSheet.GetRow(3).GetCell(2).StringCellValue
                Me.txtSubject.Text = xSheet.GetRow(3).GetCell(5).StringCellValue
                Me.txtTeacherName.Text = xSheet.GetRow(4).GetCell(2).StringCellValue
                Me.txtAccYear.Text = xSheet.GetRow(2).GetCell(2).StringCellValue
                Me.txtTerm.Text = xSheet.GetRow(2).GetCell(5).StringCellValue
                ClassID = xSheet.GetRow(1).GetCell(2).StringCellValue
                SubjectID = xSheet.GetRow(1).GetCell(3).StringCellValue
                TermID = xSheet.GetRow(1).GetCell(1).StringCellValue
                TeacherID = xSheet.GetRow(1).GetCell(4).StringCellValue
                YearID = xSheet.GetRow(1).GetCell(0).StringCellValue
                ViewState("ClassID") = ClassID
                ViewState("SubjectID") = SubjectID
                ViewState("TermID") = TermID
                ViewState("TeacherID") = TeacherID
                ViewState("YearID") = YearID
                ''''######################Check if marks have already been confirmed.################''''
                If (New TerminalReportManager).IsConfirmed(ClassID, TermID, SubjectID) Then
                    ' An already confirmed set is not loaded; the page reloads after one second.
                    Utilities.Alert.Show("Marks for this file has already been confirmed!")
                    Response.AddHeader("REFRESH", "1, url='AutoAssessment.aspx'")
                    Return
                End If
                ''''##################END Check confirmation:###############''''

                AutoAssessment.InitAssessmentTable()

                ' Mark columns start at column 5, with row 6 giving each heading and row 1 the
                ' value passed to AddExColumn. The first column where either read throws ends the
                ' loop, leaving j one past the last mark column.
                Dim j As Integer = 5
                Do
                    Try
                        Dim tmp As String = xSheet.GetRow(6).GetCell(j).StringCellValue
                        AutoAssessment.AddColumn(tmp)

                        Dim ti As String = xSheet.GetRow(1).GetCell(j).StringCellValue
                        AutoAssessment.AddExColumn(ti)
                        j += 1
                    Catch
                        Exit Do
                    End Try
                Loop

                Dim i As Integer = 7

                ' Upper bound j - 5 + 1 gives j - 3 slots: two for the student cells in columns 1
                ' and 2, one per mark column. With marks in columns 5 to 7, j ends at 8, giving
                ' five slots with marks in 2 to 4.
                Dim values As String() = New String(j - 5 + 1) {}
                Do
                    Try
                        values(0) = xSheet.GetRow(i).GetCell(1).StringCellValue
                        values(1) = xSheet.GetRow(i).GetCell(2).StringCellValue

                        Dim m As Integer = 5
                        Dim n As Integer = 2
                        While m < j
                            Try
                                values(n) = xSheet.GetRow(i).GetCell(m).NumericCellValue.ToString()
                            Catch
                                ' A bad or missing mark in a row whose first cell is blank ends
                                ' the import as the end of the list; otherwise the whole table is
                                ' discarded and the upload controls return.
                                If Trim(values(0)) = "" Then Exit Do
                                AutoAssessment.InitAssessmentTable()
                                Me.fuAssessment.Visible = True
                                Me.btnLoad.Visible = True
                                Me.pnlClassDetails.Visible = False
                                Me.pnlError.Visible = True
                                ' i is zero-based, so i = 7 is reported as row 8, as the
                                ' spreadsheet shows it.
                                Me.lblError.Text = "Missing or invalid mark in row " & (i + 1).ToString() & ". Please check the file and try again"
                                Return
                            End Try
                            m += 1
                            n += 1
                        End While

                        AutoAssessment.AddToList(values)

                    Catch

                        ' Any other failure, such as a missing row, ends reading and keeps the
                        ' rows already added.
                        Exit Do
                    End Try

                    i += 1
                Loop

                fillData()
            Else
                Me.pnlError.Visible = True
                Me.lblError.Text = "Invalid File format"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinds from the table built at load, so paging never rereads the file.
    ''' </summary>
    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)
        Me.grd.PageIndex = e.NewPageIndex
        fillData()
    End Sub


    Protected Sub btnConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim savedClassID As String = MyBase.ViewState("ClassID").ToString()
        Dim savedSubjectID As String = MyBase.ViewState("SubjectID").ToString()
        Dim savedTermID As String = MyBase.ViewState("TermID").ToString()
        Dim savedTeacherID As String = MyBase.ViewState("TeacherID").ToString()
        Dim savedYearID As String = MyBase.ViewState("YearID").ToString()
        Dim trm As New TerminalReportManager

        ' Each step runs only if the one before returns True; any failure calls releaseAssessment
        ' for the same class, term and subject.
        If trm.SaveAssessmentSummary(savedClassID, savedTermID, savedSubjectID) Then
            If trm.generateSubjectPositions(savedClassID, savedTermID, savedSubjectID) Then
                If trm.generateLevelPositions(savedClassID, savedTermID, savedSubjectID) Then
                    Utilities.Alert.Show("All Marks Confirmed!")
                    Response.AddHeader("REFRESH", "1, url='AutoAssessment.aspx'")
                Else
                    Utilities.Alert.Show("Error! Level Posiotions could not be generated!")
                    Dim tmpTrm As New TerminalReportManager()
                    tmpTrm.releaseAssessment(savedClassID, savedTermID, savedSubjectID)
                End If
            Else
                Utilities.Alert.Show("Error! Subject Positions could not be generated!")
                Dim tmpTrm As New TerminalReportManager()
                tmpTrm.releaseAssessment(savedClassID, savedTermID, savedSubjectID)
            End If
        Else
            Utilities.Alert.Show("Error! Marks Could not be Confirmed!")
            Dim tmpTrm As New TerminalReportManager()
            tmpTrm.releaseAssessment(savedClassID, savedTermID, savedSubjectID)
        End If
    End Sub

End Class

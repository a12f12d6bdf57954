' Lets a teacher upload a filled-in .xls assessment sheet, check it, review its marks and then
' save and confirm them. btnLoad_Click reads the key cells of Sheet1 into ViewState. It refuses
' files already confirmed or belonging to another teacher, then loads exam-type columns and
' student rows into the shared AutoAssessment table, which fillData binds to the grid.
' btnContinue_Click saves that table and reveals btnConfirm. btnConfirm_Click then runs the
' summary and position steps and releases the assessment if any step fails. Between postbacks the
' IDs live only in ViewState, so Continue and Confirm depend on a successful load first.
Imports VelveRia.Classes.Utilities
Imports System.Web.SessionState
Imports System.Web.UI.WebControls


Partial Class myTeacher_Classes_AutoAssessment
    Inherits BasePage
    Implements IRequiresSessionState

    ''' <summary>
    ''' These fields are filled only during the load request; later postbacks start with them empty
    ''' and read ViewState instead.
    ''' </summary>
    Private ClassID As String = ""
    Private SubjectID As String = ""
    Private TermID As String = ""
    Private TeacherID As String = ""
    Private YearID As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Protected Sub btnContinue_Click(ByVal sender As Object, ByVal e As EventArgs)

        Dim classID, subjectID, termID As String
        ' The ViewState keys are written only by btnLoad_Click, so this handler needs a successful
        ' load earlier in the same page's life.
        classID = Me.ViewState("ClassID").ToString
        subjectID = Me.ViewState("SubjectID").ToString
        termID = Me.ViewState("TermID").ToString

        If AutoAssessment.SaveAssessment(classID, subjectID, termID) Then
            Alert.Show("All Marks Submited Successfully!")
            Me.btnConfirm.Visible = True

        Else
            pnlError.Visible = True
            lblError.Text = "Unexpected error encountered in saving the info. Please check the file and try again"
        End If
    End Sub

    ''' <summary>
    ''' Splits on both bracket characters and drops empty pieces, so "[12]" gives one element, "12".
    ''' </summary>
    Private Shared Function Explode(ByVal str As String) As String()
        Dim TagNameMarker As String() = New String() {"[", "]"}
        Return str.Split(TagNameMarker, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Rebinding from the shared table is what lets paging work without re-reading the uploaded
    ''' file.
    ''' </summary>
    Private Sub fillData()
        Me.grd.DataSource = AutoAssessment.AssesmentTable
        Me.grd.DataBind()
    End Sub

    Protected Sub btnLoad_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Me.fuAssessment.HasFile Then
            pnlError.Visible = False
            ' This checks only the content type the browser reported for the upload, not the bytes
            ' themselves.
            If fuAssessment.PostedFile.ContentType = "application/vnd.ms-excel" Then

                Me.fuAssessment.Visible = False
                Me.btnLoad.Visible = False
                Me.pnlClassDetails.Visible = True
                Dim hssfworkbook As NPOI.HSSF.UserModel.HSSFWorkbook
                hssfworkbook = New NPOI.HSSF.UserModel.HSSFWorkbook(Me.fuAssessment.PostedFile.InputStream, False)
                Dim sheet As NPOI.HSSF.UserModel.HSSFSheet = hssfworkbook.GetSheet("Sheet1")
                ' Rows 2 to 4 hold the human-readable year, term, class, subject and teacher,
                ' shown for the teacher to check.
                Me.txtClass.Text = sheet.GetRow(3).GetCell(2).StringCellValue
                Me.txtSubject.Text = sheet.GetRow(3).GetCell(5).StringCellValue
                Me.txtTeacherName.Text = sheet.GetRow(4).GetCell(2).StringCellValue
                Me.txtAccYear.Text = sheet.GetRow(2).GetCell(2).StringCellValue
                Me.txtTerm.Text = sheet.GetRow(2).GetCell(5).StringCellValue

                ' Row 1 holds the keys: column 0 year, 1 term, 2 class, 3 subject, 4 teacher.
                Me.ClassID = sheet.GetRow(1).GetCell(2).StringCellValue
                Me.SubjectID = sheet.GetRow(1).GetCell(3).StringCellValue
                Me.TermID = sheet.GetRow(1).GetCell(1).StringCellValue
                Me.TeacherID = sheet.GetRow(1).GetCell(4).StringCellValue
                Me.YearID = sheet.GetRow(1).GetCell(0).StringCellValue

                Me.ViewState("ClassID") = Me.ClassID
                Me.ViewState("SubjectID") = Me.SubjectID
                Me.ViewState("TermID") = Me.TermID
                Me.ViewState("TeacherID") = Me.TeacherID
                Me.ViewState("YearID") = Me.YearID
                'check if file has already been confirmed
                Dim reportMan As New TerminalReportManager
                ' An already confirmed file ends the request with a one-second refresh back to an
                ' empty page.
                If reportMan.IsConfirmed(Me.ClassID, Me.TermID, Me.SubjectID) = True Then
                    Alert.Show("Marks for this file has already been confirmed!")
                    Me.Response.AddHeader("REFRESH", "1, url='AutoAssessment.aspx'")
                    Exit Sub
                End If

                'check if file belongs to current teacher
                If Me.TeacherID <> New GetUser().GetCurrent Then
                    ' The teacher ID from the file's key row must equal the signed-in user, or
                    ' loading stops the same way.
                    Alert.Show("Marks for this file does not belong to the current teacher!")
                    Me.Response.AddHeader("REFRESH", "1, url='AutoAssessment.aspx'")
                    Exit Sub
                End If

                ' Resetting the table before adding columns keeps columns from an earlier upload
                ' out of this one.
                AutoAssessment.InitAssessmentTable()

                Dim colNum, i As Integer
                colNum = 5

                ' Reads each column from 5 rightward: the exam name from header row 6 and the exam
                ' type ID from row 1. The loop ends at the first cell whose read throws, such as a
                ' missing cell. With exam types in columns 5, 6 and 7, colNum ends at 8.
                While True
                    Try
                        AutoAssessment.AddColumn(sheet.GetRow(6).GetCell(colNum).StringCellValue)
                        AutoAssessment.AddExColumn(sheet.GetRow(1).GetCell(colNum).StringCellValue)
                    Catch ex As Exception
                        Exit While
                    End Try

                    colNum += 1
                End While

                Dim a As Integer = 7

                ' The upper bound colNum-4 gives colNum-3 slots: ID, name, then one mark per exam
                ' column. With colNum 8 that is five slots, 0 to 4.
                Dim ar(colNum - 5 + 1) As String

                ' Student rows start at 7, just below the header row, and go on until a row's read
                ' throws.
                While True
                    Try
                        ar(0) = sheet.GetRow(a).GetCell(1).StringCellValue
                        ar(1) = sheet.GetRow(a).GetCell(2).StringCellValue

                        i = 5
                        Dim n As Integer = 2
                        While i < colNum
                            ' Marks are read as numbers, so a text or empty mark cell throws and
                            ' is handled by the Catch below.
                            ar(n) = sheet.GetRow(a).GetCell(i).NumericCellValue.ToString
                            i += 1
                            n += 1
                        End While

                        AutoAssessment.AddToList(ar)

                    Catch ex As Exception
                        ' A throwing row with a non-blank student ID in column 1 counts as a bad
                        ' row and stops the load with the upload controls shown again. The
                        ' message's row number is a+1 to match the spreadsheet's 1-based
                        ' numbering, so index 9 is reported as row 10. Any other failure is taken
                        ' as the end of the data.
                        If sheet.GetRow(a) IsNot Nothing AndAlso sheet.GetRow(a).GetCell(1) IsNot Nothing AndAlso sheet.GetRow(a).GetCell(1).ToString.Trim <> "" Then
                            pnlError.Visible = True
                            lblError.Text = "Invalid or missing mark in row " & (a + 1).ToString & ". Please check the file and try again"
                            Me.fuAssessment.Visible = True
                            Me.btnLoad.Visible = True
                            Me.pnlClassDetails.Visible = False
                            Exit Sub
                        End If
                        Exit While

                    End Try

                    a += 1
                End While

                ' The grid is bound only once every row has been read.
                Me.fillData()
            Else
                pnlError.Visible = True
                lblError.Text = "Invalid File format"
            End If
        End If
    End Sub

    Protected Sub grd_PageIndexChanging(ByVal sender As Object, ByVal e As GridViewPageEventArgs)
        ' PageIndex is set before rebinding so DataBind shows the requested page.
        Me.grd.PageIndex = e.NewPageIndex
        Me.fillData()
    End Sub

    ''' <summary>
    ''' The three steps run in order, each only if the one before returned True; the first failure
    ''' releases the assessment for the same class, term and subject.
    ''' </summary>
    Protected Sub btnConfirm_Click(ByVal sender As Object, ByVal e As EventArgs)
        'confirm
        Dim classID, subjectID, termID As String
        classID = Me.ViewState("ClassID").ToString
        subjectID = Me.ViewState("SubjectID").ToString
        termID = Me.ViewState("TermID").ToString
        Dim teacherID As String = Me.ViewState("TeacherID").ToString
        Dim yearID As String = Me.ViewState("YearID").ToString

        Dim termReportManager As New TerminalReportManager

        'save assessment summary
        If termReportManager.SaveAssessmentSummary(classID, termID, subjectID) = True Then
            'generate subject positions
            If termReportManager.generateSubjectPositions(classID, termID, subjectID) = True Then
                If termReportManager.generateLevelPositions(classID, termID, subjectID) = True Then
                    Alert.Show("All Marks Confirmed!")
                    Me.Response.AddHeader("REFRESH", "1, url='AutoAssessment.aspx'")

                Else
                    'release
                    Alert.Show("Error! Level Posiotions could not be generated!")
                    Dim rep As New TerminalReportManager
                    rep.releaseAssessment(classID, termID, subjectID)
                End If
            Else
                'release
                Alert.Show("Error! Subject Positions could not be generated!")
                Dim rep As New TerminalReportManager
                rep.releaseAssessment(classID, termID, subjectID)
            End If
        Else
            'release
            Alert.Show("Error! Marks Could not be Confirmed!")
            Dim rep As New TerminalReportManager
            rep.releaseAssessment(classID, termID, subjectID)
        End If
    End Sub
End Class

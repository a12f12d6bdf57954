' Produces reports chosen by query-string parameters. On the first request Page_Load calls
' findReport, which picks one binding method by RepType. That method gets a DataSet from eReports,
' or builds one for receipts, loads a .rpt template into the shared rd field through reportPath
' and hands it to userPreference, which streams it to the browser in the user's chosen format. The
' receipt methods, and the bulk modes of the terminal report and the bill, send documents to the
' user's default printer instead when one is set. Page_Unload closes whatever rd holds at the end
' of every request, and the read-only properties pass raw query values to the binding methods.
Imports System.Data
Imports VelveRia.Classes.Reports
Imports VelveRia.Classes.Data
Imports VelveRia.Classes.Data.School
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Imports VelveRia.Classes.Utilities

Partial Public Class myReports_Default
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Holds the document built in this request. Binding methods assign a new one here rather than
    ''' to a local, so Page_Unload can close it after the response is produced. In the bulk print
    ''' loops it is also the handle CloseDocument releases before the next student's document
    ''' replaces it.
    ''' </summary>
    Private rd As CrystalDecisions.CrystalReports.Engine.ReportDocument

    ''' <summary>
    ''' Like most properties below, it reads Request.QueryString on each access without caching and
    ''' returns Nothing when the key is missing. A missing RepType therefore matches no Case in
    ''' findReport and ends in DefaultReport.
    ''' </summary>
    Public ReadOnly Property RepType() As String
        Get
            Return Request.QueryString("RepType")
        End Get
    End Property
    ''' <summary>
    ''' Read only by BindItemizedReceipt, where the value "Fu" selects the fixed titled template. A
    ''' missing value compares as an empty string in Visual Basic, so it takes the configurable
    ''' template.
    ''' </summary>
    Public ReadOnly Property Sp() As String
        Get
            Return Request.QueryString("Sp")
        End Get
    End Property
    ''' <summary>
    ''' Declaring this hides the page's own User (an IPrincipal) inside this class. Here User is the
    ''' string GetUser.GetCurrent returns, which userPreference passes to userReport.
    ''' </summary>
    Public ReadOnly Property User() As String
        Get
            Return New GetUser().GetCurrent
        End Get
    End Property
    ''' <summary>
    ''' Returns "0" when JrSrce is absent as well as when it is empty, because Visual Basic treats
    ''' Nothing as equal to "". Any other value returns the current user's name from GetUser, not
    ''' the query value itself.
    ''' </summary>
    Public ReadOnly Property JrSource() As String
        Get
            Dim jrsrc As String
            jrsrc = Request.QueryString("JrSrce")
            If jrsrc = "" Then
                Return "0"
            Else
                Return New GetUser().GetUserName
            End If
        End Get
    End Property
    Public ReadOnly Property Detail() As String
        Get
            Return Request.QueryString("Det")
        End Get
    End Property
    Public ReadOnly Property StdID() As String
        Get
            Return Request.QueryString("StdID")
        End Get
    End Property
    Public ReadOnly Property AccountNo() As String
        Get
            Return Request.QueryString("Acct")
        End Get
    End Property
    Public ReadOnly Property LecturerID() As String
        Get
            Return Request.QueryString("LectID")
        End Get
    End Property
    Public ReadOnly Property CourseID() As String
        Get
            Return Request.QueryString("Course")
        End Get
    End Property
    Public ReadOnly Property CampusID() As String
        Get
            Return Request.QueryString("CamID")
        End Get
    End Property
    Public ReadOnly Property SemCode() As String
        Get
            Return Request.QueryString("SemCode")
        End Get
    End Property
    Public ReadOnly Property DeptID() As String
        Get
            Return Request.QueryString("DeptID")
        End Get
    End Property
    Public ReadOnly Property GradSysID() As String
        Get
            Return Request.QueryString("GradSID")
        End Get
    End Property
    Public ReadOnly Property CollectID() As String
        Get
            Return Request.QueryString("CollectID")
        End Get
    End Property
    ''' <summary>
    ''' Defaults to "0" for a missing or empty MediaID by the same Nothing-equals-empty rule, so
    ''' rptBibsByCollection always gets a value.
    ''' </summary>
    Public ReadOnly Property MediaTypeID() As String
        Get
            If (Request.QueryString("MediaID") = "") Then
                Return "0"
            Else
                Return Request.QueryString("MediaID")
            End If
        End Get
    End Property
    Public ReadOnly Property StatusID() As String
        Get
            Return Request.QueryString("StatusID")
        End Get
    End Property
    Public ReadOnly Property ModeID() As String
        Get
            Return Request.QueryString("Mode")
        End Get
    End Property
    Public ReadOnly Property Level() As String
        Get
            Return Request.QueryString("Lev")
        End Get
    End Property
    Public ReadOnly Property StudentStatus() As String
        Get
            Return Request.QueryString("Status")
        End Get
    End Property
    Public ReadOnly Property SessionID() As String
        Get
            Return Request.QueryString("SesID")
        End Get
    End Property
    Public ReadOnly Property Major() As String
        Get
            Return Request.QueryString("Maj")
        End Get
    End Property
    Public ReadOnly Property MaxPoints() As Double
        Get
            Return Convert.ToDouble(Request.QueryString("Max"))
        End Get
    End Property
    Public ReadOnly Property MinPoints() As Double
        Get
            Return Convert.ToDouble(Request.QueryString("Min"))
        End Get
    End Property
    Public ReadOnly Property ClassExamID() As String
        Get
            Return Request.QueryString("ExamID")
        End Get
    End Property
    ''' <summary>
    ''' Constant True; no query value changes it.
    ''' </summary>
    Public ReadOnly Property ViewNames() As Boolean
        Get
            Return True
        End Get
    End Property
    Public ReadOnly Property PayID() As String
        Get
            Return Request.QueryString("PayID")
        End Get
    End Property
    Public ReadOnly Property HostelID() As String
        Get
            Return Request.QueryString("HosID")
        End Get
    End Property
    Public ReadOnly Property Barcode() As String
        Get
            Return Request.QueryString("BCo")
        End Get
    End Property
    Public ReadOnly Property AdmitID() As String
        Get
            Return Request.QueryString("AdmitID")
        End Get
    End Property
    Public ReadOnly Property ApplicantID() As String
        Get
            Return Request.QueryString("AppID")
        End Get
    End Property
    Public ReadOnly Property RepClass() As String
        Get
            Return Request.QueryString("repClass")
        End Get
    End Property
    Public ReadOnly Property YearID() As String
        Get
            Return Request.QueryString("YearID")
        End Get
    End Property
    Public ReadOnly Property TermID() As String
        Get
            Return Request.QueryString("TermID")
        End Get
    End Property
    Public ReadOnly Property ClassID() As String
        Get
            Return Request.QueryString("ClassID")
        End Get
    End Property

    Public ReadOnly Property StudentId() As String
        Get
            Return Request.QueryString("StudentID")
        End Get
    End Property
    ''' <summary>
    ''' Boarding and Boarder read the same Boarding key. The string form goes to most eReports
    ''' methods, and the Boolean form is used only by BindGenBill.
    ''' </summary>
    Public ReadOnly Property Boarding() As String
        Get
            Return Request.QueryString("Boarding")
        End Get
    End Property
    ''' <summary>
    ''' Convert.ToBoolean gives False when Boarding is missing and accepts only "True" or "False" in
    ''' any casing. Other text, such as "1", throws FormatException.
    ''' </summary>
    Public ReadOnly Property Boarder() As Boolean
        Get
            Return Convert.ToBoolean(Request.QueryString("Boarding"))
        End Get
    End Property
    Public ReadOnly Property Gender() As String
        Get
            Return Request.QueryString("Gender")
        End Get
    End Property
    Public ReadOnly Property TeacherID() As String
        Get
            Return Request.QueryString("TeacherID")
        End Get
    End Property
    Public ReadOnly Property SubjectID() As String
        Get
            Return Request.QueryString("SubjectID")
        End Get
    End Property
    Public ReadOnly Property Denomination() As String
        Get
            Return Request.QueryString("Denomination")
        End Get
    End Property
    Public ReadOnly Property HouseID() As String
        Get
            Return Request.QueryString("HouseID")
        End Get
    End Property
    Public ReadOnly Property LevelID() As String
        Get
            Return Request.QueryString("LevelID")
        End Get
    End Property
    Public ReadOnly Property ProgramID() As String
        Get
            Return Request.QueryString("ProgramID")
        End Get
    End Property
    Public ReadOnly Property ScholarshipID() As String
        Get
            Return Request.QueryString("ScholarshipID")
        End Get
    End Property
    Public ReadOnly Property DateFrom() As String
        Get
            Return Request.QueryString("DateFrom")
        End Get
    End Property
    Public ReadOnly Property DateTo() As String
        Get
            Return Request.QueryString("DateTo")
        End Get
    End Property
    Public ReadOnly Property PaidBy() As String
        Get
            Return Request.QueryString("PaidBy")
        End Get
    End Property
    Public ReadOnly Property PaidDate() As String
        Get
            Return Request.QueryString("PaidDate")
        End Get
    End Property
    Public ReadOnly Property Amount() As String
        Get
            Return Request.QueryString("Amount")
        End Get
    End Property
    ''' <summary>
    ''' Double.Parse throws on a missing or non-numeric Bal, and the Catch turns that into Nothing,
    ''' an empty Double?. For example, Bal=12.5 gives 12.5 and Bal=abc gives Nothing, which then
    ''' goes into the receipt row as the balance.
    ''' </summary>
    Public ReadOnly Property Balance() As Double?
        Get
            Try
                Return Double.Parse(Request.QueryString("Bal"))
            Catch : Return Nothing
            End Try
        End Get
    End Property

    Public ReadOnly Property ReceiptNo() As String
        Get
            Return Request.QueryString("ReceiptNo")
        End Get
    End Property

    ''' <summary>
    ''' Used both as the receipt description and as the third filter passed to rptGenExamClassPos.
    ''' </summary>
    Public ReadOnly Property Descr() As String
        Get
            Return Request.QueryString("Descr")
        End Get
    End Property

    Public ReadOnly Property PaymentTypeID() As String
        Get
            Return Request.QueryString("PaymentTypeID")
        End Get
    End Property
    ''' <summary>
    ''' Any non-empty value switches BindRptStdTerminalRpt and BindRptStdBill from a single browser
    ''' export to printing one document per student.
    ''' </summary>
    Public ReadOnly Property ClassReport() As String
        Get
            Return Request.QueryString("ClassReport")
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Request.QueryString("Name")
        End Get
    End Property
    ''' <summary>
    ''' Bracketed because Class is a keyword. It fills the receipt row only, while ClassID feeds the
    ''' queries.
    ''' </summary>
    Public ReadOnly Property [Class]() As String
        Get
            Return Request.QueryString("Class")
        End Get
    End Property
    Public ReadOnly Property Term() As String
        Get
            Return Request.QueryString("Term")
        End Get
    End Property
    Public ReadOnly Property AcademicYear() As String
        Get
            Return Request.QueryString("AcademicYear")
        End Get
    End Property
    ''' <summary>
    ''' Only emptiness matters. An empty or missing value picks the standard receipt template, and
    ''' any other value picks the other-payment template.
    ''' </summary>
    Public ReadOnly Property PmtType() As String
        Get
            Return Request.QueryString("PmtType")
        End Get
    End Property
    Public ReadOnly Property Reprinted() As String
        Get
            Return Request.QueryString("Reprinted")
        End Get
    End Property
    ''' <summary>
    ''' When non-empty it replaces the logged-in user as the name put in the receipt row.
    ''' </summary>
    Public ReadOnly Property Cashier() As String
        Get
            Return Request.QueryString("Cashier")
        End Get
    End Property
    Public ReadOnly Property BankName() As String
        Get
            Return Request.QueryString("BankName")
        End Get
    End Property
    Public ReadOnly Property PaymentVoucher() As String
        Get
            Return Request.QueryString("PaymentVoucher")
        End Get
    End Property

#Region "Methods"
    ''' <summary>
    ''' Reports are produced only on the first request. A postback runs no binding method, so rd
    ''' stays Nothing and the close in Page_Unload fails quietly.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not Page.IsPostBack Then
            findReport()
        End If
    End Sub
    ''' <summary>
    ''' Runs on every request after the response is produced, so the document from the binding
    ''' method, or the last one from a bulk loop, is released here. The Try also covers a request in
    ''' which rd was never assigned.
    ''' </summary>
    Protected Sub Page_Unload(ByVal sender As Object, ByVal e As EventArgs)
        Try
            CloseDocument(rd)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Close and Dispose release the document, then a forced collection and a wait for finalizers
    ''' follow. These run after each document, including once per student in the bulk print loops. A
    ''' Nothing argument makes rd.Close throw, and the empty Catch absorbs that, so callers may pass
    ''' rd before its first assignment.
    ''' </summary>
    Private Sub CloseDocument(ByVal rd As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Try
            rd.Close()
            rd.Dispose()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the current user's printer row and returns its PrinterName, whatever NetPrinter
    ''' holds. Any failure, such as no row for the user, returns Nothing. The bulk modes treat
    ''' Nothing or an empty name as no printer; the receipt methods test only for Nothing.
    ''' </summary>
    Private Function getDefaultPrinter() As String
        Try
            Dim up As UserPrinters = UserPrinters.Get(New GetUser().GetCurrent)
            If Not up.NetPrinter Then
                Return up.PrinterName
            Else
                Return up.PrinterName
            End If

        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Sends rd to the response in the format named by er.userReport for this user. "pdf", Nothing
    ''' and any unlisted value give a PDF sent inline (asAttachment False). "Excel", "ExcelRecord"
    ''' and "Word" are sent as attachments named Report. Any error from the lookup or the export is
    ''' shown through Alert with its message and does not propagate.
    ''' </summary>
    Private Sub userPreference(ByVal rd As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim er As New eReports()
        Dim pre As String
        Try
            pre = er.userReport(User)
            If Not pre Is Nothing Then
                Select Case pre
                    Case "pdf"
                        rd.ExportToHttpResponse(ExportFormatType.PortableDocFormat, Response, False, "Report")
                    Case "ExcelRecord"
                        rd.ExportToHttpResponse(ExportFormatType.ExcelRecord, Response, True, "Report")
                    Case "Excel"
                        rd.ExportToHttpResponse(ExportFormatType.Excel, Response, True, "Report")
                    Case "Word"
                        rd.ExportToHttpResponse(ExportFormatType.WordForWindows, Response, True, "Report")
                    Case Else
                        rd.ExportToHttpResponse(ExportFormatType.PortableDocFormat, Response, False, "Report")
                End Select
            Else
                rd.ExportToHttpResponse(ExportFormatType.PortableDocFormat, Response, False, "Report")
            End If
        Catch ex As Exception
            Alert.Show("velveRia Report Error!!" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Maps the path relative to this page's folder and loads it. If mapping or loading throws, for
    ''' example for a missing file, Error/NotFound.rpt is loaded instead so the caller still has a
    ''' document to export. A failure on that second load propagates to the caller.
    ''' </summary>
    Private Sub reportPath(ByVal rd As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal path As String)
        Try
            Dim mappedPath As String
            mappedPath = Server.MapPath(path)
            rd.Load(mappedPath)
        Catch
            Dim mappedPath As String
            mappedPath = Server.MapPath("Error/NotFound.rpt")
            rd.Load(mappedPath)
        End Try

    End Sub
    ''' <summary>
    ''' Reached for an unknown or missing RepType. It loads the error template, binds an empty
    ''' DataSet and exports it the same way as a real report.
    ''' </summary>
    Private Sub DefaultReport()
        Dim path As String
        Dim ds As New DataSet
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Error/Notfound.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
#Region "Method:Bind Reports"
    ''' <summary>
    ''' Each Case value calls exactly one binding method; PermittedStd and NotPermittedStd share
    ''' rptPermitStudents with opposite flags. Anything unmatched, including a missing RepType,
    ''' produces DefaultReport's output.
    ''' </summary>
    Private Sub findReport()
        Select Case Me.RepType
            'School Related Reports
            Case "StudentDemo" : Me.BindStudentDemo()
            Case "AdmissionList" : Me.BindRptAdmissionList()
            Case "ClassList" : Me.BindRptClassList()
            Case "ClassTeacher" : Me.BindRptClassTeacher()
            Case "TeacherSubjects" : Me.BindRptTeacherSubjects()
            Case "TeacherDemo" : Me.BindRptTeacherDemo()
            Case "StdStatus" : Me.BindRptStdStatus()
            Case "StdScholarship" : Me.BindRptStdScholarship()
            Case "StdDenomination" : Me.BindRptStdDenomination()
            Case "StdPrograms" : Me.BindRptStdPrograms()
            Case "StdLevel" : Me.BindRptStdLevel()
            Case "StdHouse" : Me.BindRptStdHouse()
            Case "StdDorm" : Me.BindRptStdDorm()
            Case "StdAssessment" : Me.BindRptStdAssessment()
            Case "StdTerminalReport" : Me.BindRptStdTerminalRpt()
            Case "CurrentBalance" : Me.BindRptCurrentBalance()
            Case "Debtors" : Me.BindRptDebtors()
            Case "FullPayment" : Me.BindRptFullPayment()
            Case "OldDebtors" : Me.BindRptBalanceBFwd()
            Case "Payments" : Me.BindRptTermPayments()
            Case "FinancialStatus" : Me.BindRptStdFinancialStatus()
            Case "StdBill" : Me.BindRptStdBill()
            Case "AllCombinedPayments" : Me.rptAllCombinedPayments()
            Case "AllFeesPayments" : Me.rptAllFeesPayments()
            Case "AllOtherPayments" : Me.rptAllOtherPayments()
            Case "TodayFeesPayments" : Me.rptTodayFeesPayments()
            Case "TodayOtherPayments" : Me.rptTodayOtherPayments()
            Case "TodayCombinedPayments" : Me.rptTodayCombinedPayments()
            Case "Receipt" : Me.BindReceipt()
            Case "SubjectAssessment" : Me.BindRptSubjectAssessment()
            Case "ClassAssessment" : Me.BindRptClassAssessment()
            Case "ClassPos" : Me.rptClassOverallPos()
            Case "LevelPos" : Me.rptLevelOverallPos()
            ' The flag chooses both the query filter and the template inside rptPermitStudents.
            Case "PermittedStd" : Me.rptPermitStudents(True)
            Case "NotPermittedStd" : Me.rptPermitStudents(False)
            Case "Permit" : Me.rptPermits()
            Case "CurrentStudents" : Me.rptCurrentStudents()
            Case "ItemizedReceipt" : Me.BindItemizedReceipt()
            Case "TodayItemized" : Me.rptTodayItemized()
            Case "PeriodicItemized" : Me.rptPeriodicItemized()
            Case "FeesExpense" : Me.rptFeesExpense()
            Case "Expenses" : Me.rptExpenses()
            Case "StaffList" : Me.rptStaffList()
            Case "NonTStaf" : Me.rptNonTeachingStaff()
            Case "geClasspos" : Me.rptGenExamClassPos()
            'Library Related Reports
            Case "BibsByCollection" : Me.BindBibsByCollection()
            Case "BibsByStatus" : Me.BindBibsByStatus()
            Case "OverdueBibs" : Me.BindOverDueBibs()
            Case "Copies" : Me.BindCopies()
            Case "gAddr" : BindGuardAddress()
            Case "clPerf" : rptClassPerform()
            Case "stdTrans" : rptStdTranscript()
            Case "stdProg" : BindStudentProgress()
            Case "Stats" : BindStatistics()
            Case "stdFund" : BindStudentFund()
            Case "stdFuBill" : BindStudentFundBill()
            Case "stdFuPays" : BindStudentFundPaymenst()
            Case "fuDebt" : BindFundDebtors()
            Case "fuFull" : BindFundFullPay()
            Case "fuCurrBal" : BindFundBalances()
            Case "fuToday" : BindTodayFund()
            Case "genBill" : BindGenBill()
            Case Else : Me.DefaultReport()
        End Select
    End Sub
    ''' <summary>
    ''' Sets the pattern the single-report methods below repeat. It fetches the DataSet, creates a
    ''' new document in rd so Page_Unload can close it, loads the template through reportPath and
    ''' binds the data. It then clears and buffers the response so that userPreference's export is
    ''' the only content sent.
    ''' </summary>
    Private Sub BindStudentDemo()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStudentDemo(Me.StdID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Students/Demography.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindStudentProgress()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' Uses StudentId, read from the StudentID key, whereas BindStudentDemo uses StdID from the
        ' StdID key. The two reports therefore need different parameter names in the URL.
        Dim ds As DataSet = rr.rptStudentProgress(StudentId)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Students/StdProgress.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptStdTranscript()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdTranscript(StudentId)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Students/Transcript.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindGuardAddress()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptGuardAddress(StudentId, TermID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Students/GuardAddress.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptAdmissionList()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' The student list reports below pass these same six leading values in this order, then
        ' add their own filters.
        Dim ds As DataSet = rr.rptAdmissionList(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/AdmissionList.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
    Private Sub BindRptClassList()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptClassList(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, Me.TeacherID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/ClassList.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptClassTeacher()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptClassTeacher(Me.TeacherID, Me.YearID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/ClassTeacher.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptTeacherSubjects()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptTeacherSubjects(Me.TeacherID, Me.YearID, Gender)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Teachers/TeacherSubjects.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptTeacherDemo()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptTeacherDemo(Me.TeacherID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Teachers/Demography.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdStatus()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdStatus(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, StatusID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentStatus.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdScholarship()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdScholarship(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, ScholarshipID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentsScholarships.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdDenomination()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdDenomination(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, Me.Denomination)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentsDenomination.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdPrograms()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdPrograms(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, Me.ProgramID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentProgram.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdLevel()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdLevel(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, Me.LevelID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentLevels.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdHouse()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdHouse(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, Me.HouseID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentHouse.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdDorm()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdDorm(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, Me.HouseID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/StudentDorm.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdAssessment()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' StdAssessment, SubjectAssessment and ClassAssessment all call rptStdAssessment with
        ' identical arguments and differ only in template, so a change to this call affects all
        ' three reports.
        Dim ds As DataSet = rr.rptStdAssessment(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, TeacherID, SubjectID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Students/StudentAssessment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptSubjectAssessment()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdAssessment(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, TeacherID, SubjectID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Teachers/SubjectAssessment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptClassAssessment()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdAssessment(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, TeacherID, SubjectID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Class/ClassAssessment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    ''' <summary>
    ''' ClassReport chooses between two modes. When it is empty, one report for the given filters is
    ''' exported to the browser. Otherwise each student on the class list gets a separate document
    ''' printed on the user's default printer, and nothing is exported, so the browser receives only
    ''' the page and any alert.
    ''' </summary>
    Private Sub BindRptStdTerminalRpt()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        Dim path As String
        If String.IsNullOrEmpty(ClassReport) Then
            ' getNoSign supplies the last argument. It reads and resizes the image from disk on
            ' every call, which is once per student in bulk mode.
            ds = rr.rptStdTerminalReport(Me.YearID, Me.TermID, Me.ClassID, Me.StudentId, Me.Boarding, Me.Gender, TeacherID, SubjectID, getNoSign)
            rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            path = ""
            path = getTerminalReportPath(False)
            reportPath(rd, path)
            rd.SetDataSource(ds)
            Response.Clear()
            Response.Buffer = True
            userPreference(rd)
        Else
            ' Bulk printing needs a printer name. With none, the class list is never read and only
            ' the alert is shown.
            Dim printer As String = getDefaultPrinter()
            If Not String.IsNullOrEmpty(printer) Then
                'Get the class list for the students
                Dim desPath As String = ""
                desPath = getTerminalReportPath(True)
                ' The list is read for ClassID, TermID and Boarding, and each row's StudentID
                ' column drives one printed report.
                Dim dt As DataTable = New ClassesManager().getAnyClassListStdIDs(ClassID, TermID, Boarding)
                If dt.Rows.Count > 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        ' Each per-student report passes Nothing for the boarding, gender, teacher
                        ' and subject filters. Only year, term, class and the student narrow the
                        ' data.
                        ds = rr.rptStdTerminalReport(Me.YearID, Me.TermID, Me.ClassID, dt.Rows(i).Item("StudentID").ToString(), Nothing, Nothing, Nothing, Nothing, getNoSign)
                        ' The previous student's document is closed before a new one replaces rd.
                        ' On the first pass rd is still Nothing and CloseDocument absorbs the
                        ' error.
                        CloseDocument(rd)
                        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                        reportPath(rd, desPath)
                        rd.SetDataSource(ds)
                        rd.PrintOptions.PrinterName = printer
                        rd.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                        ' Prints one uncollated copy; start and end page 0 tell the Crystal engine
                        ' to print all pages.
                        rd.PrintToPrinter(1, False, 0, 0)
                    Next
                Else
                    Alert.Show("No Students in selected class!")
                End If
            Else
                Alert.Show("No default printer set!")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes the template from TermRptSetting.Get(1) and its TermRepTemplates entry: Path for a
    ''' single report, BulkPath for bulk printing. When GenExam is True, the chosen path is
    ''' rewritten by getGenPath. Any failure, including a missing row or a GenExam with no value
    ''' (whose .Value throws), returns the fixed Students/TerminalReport.rpt or
    ''' Students/BulkTerminalReport.rpt instead.
    ''' </summary>
    Private Function getTerminalReportPath(ByVal bulk As Boolean) As String
        Try
            Dim config As TermRptSetting = TermRptSetting.Get(1)
            Dim rep As TermRepTemplates = TermRepTemplates.Get(config.RepID)
            If Not config.GenExam.Value = True Then
                If Not bulk Then
                    Return rep.Path
                Else
                    Return rep.BulkPath
                End If
            Else
                If Not bulk Then
                    Return getGenPath(rep.Path, bulk)
                Else
                    Return getGenPath(rep.BulkPath, bulk)
                End If
            End If
        Catch
            If Not bulk Then
                Return "Students/TerminalReport.rpt"
            Else
                Return "Students/BulkTerminalReport.rpt"
            End If
        End Try
    End Function
    ''' <summary>
    ''' Inserts "G/" right after the first "RptTemps/" (nine characters) or, in bulk, after the
    ''' first "BulkTemps/" (ten characters). For example, with "Reports/RptTemps/A.rpt", IndexOf
    ''' gives 8, the split at 17 yields "Reports/RptTemps/" and "A.rpt", and the result is
    ''' "Reports/RptTemps/G/A.rpt". The path must contain the marker for the split to fall after it.
    ''' </summary>
    Private Function getGenPath(ByVal path As String, ByVal bulk As Boolean) As String
        If Not bulk Then
            Dim alt As Integer = path.IndexOf("RptTemps/")
            Dim h As String = path.Substring(0, (alt + 9))
            Dim q As String = path.Substring(alt + 9)
            Return h & "G/" & q
        Else
            Dim alt As Integer = path.IndexOf("BulkTemps/")
            Dim h As String = path.Substring(0, (alt + 10))
            Dim q As String = path.Substring(alt + 10)
            Return h & "G/" & q
        End If
    End Function
    ''' <summary>
    ''' CurrentBalance, Debtors and FullPayment share rptCurrentBalance with identical arguments;
    ''' only the template differs.
    ''' </summary>
    Private Sub BindRptCurrentBalance()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptCurrentBalance(Me.ClassID, Me.StudentId, Me.Boarding)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/CurrentBalance.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptDebtors()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptCurrentBalance(Me.ClassID, Me.StudentId, Me.Boarding)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/Debtors.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptFullPayment()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptCurrentBalance(Me.ClassID, Me.StudentId, Me.Boarding)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/FullPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptBalanceBFwd()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptBalanceBFwd(Me.ClassID, Me.StudentId, Me.TermID, Me.YearID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/OldDebtors.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptTermPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptTermPayments(Me.StudentId, Me.TermID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/StudentPayments.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindRptStdFinancialStatus()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptStdFinancialStatus(Me.StudentId, Me.TermID, Me.ClassID, Me.Boarding)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/StudentFinanceStatus.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    ''' <summary>
    ''' Has the same two modes as the terminal report, chosen by ClassReport. In bulk mode the bills
    ''' go to the default printer, one per student, and nothing is exported.
    ''' </summary>
    Private Sub BindRptStdBill()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        Dim path As String
        If (String.IsNullOrEmpty(ClassReport)) Then
            ds = rr.rptStdBill(Me.StudentId, Me.TermID, Me.ClassID, Me.Boarding)
            rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            path = "Finance/StudentBill.rpt"
            reportPath(rd, path)
            rd.SetDataSource(ds)
            Response.Clear()
            Response.Buffer = True
            userPreference(rd)
        Else
            Dim printer As String = getDefaultPrinter()
            If Not String.IsNullOrEmpty(printer) Then
                'Get the class list for the students
                Dim desPath As String = "Finance/StudentBill.rpt"
                ' The class list is read for the school's current term from getCurrentTerm, but
                ' each bill below uses TermID from the query string. The list and the bills
                ' therefore refer to different terms when TermID is not the current one.
                Dim dt As DataTable = New ClassesManager().getAnyClassListStdIDs(ClassID, New VelveRia.Classes.Utilities.school(New GetUser().SchoolID).getCurrentTerm(), Boarding)
                If dt.Rows.Count > 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        ds = rr.rptStdBill(dt.Rows(i).Item("StudentID").ToString(), Me.TermID, Me.ClassID, Me.Boarding)
                        CloseDocument(rd)
                        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                        reportPath(rd, desPath)
                        rd.SetDataSource(ds)
                        rd.PrintOptions.PrinterName = printer
                        rd.PrintOptions.PaperOrientation = PaperOrientation.Portrait
                        rd.PrintToPrinter(1, False, 0, 0)
                    Next
                Else
                    Alert.Show("No Students in selected class!")
                End If
            Else
                Alert.Show("No default printer set!")
            End If

        End If


    End Sub
    Private Sub rptAllCombinedPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' Date.Parse uses the server's current culture and throws on a missing or malformed
        ' DateFrom or DateTo; nothing in this method catches it.
        Dim ds As DataSet = rr.rptAllCombinedPayments(Date.Parse(DateFrom), Date.Parse(DateTo))
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/AllCombinedPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptAllFeesPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptAllFeesPayments(Date.Parse(DateFrom), Date.Parse(DateTo), Me.StudentId, Me.ClassID, Me.Boarding)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/AllFeesPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptAllOtherPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptAllOtherPayments(Date.Parse(DateFrom), Date.Parse(DateTo), PaymentTypeID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/AllOtherPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptTodayFeesPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptTodayFeesPayments(Me.StudentId, Me.ClassID, Me.Boarding)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/TodayFeesPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptTodayOtherPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' No query values are passed, so the rows depend only on what rptTodayOtherPayments
        ' returns.
        Dim ds As DataSet = rr.rptTodayOtherPayments()
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/TodayOtherPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptTodayCombinedPayments()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptTodayCombinedPayments()
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/TodayCombinedPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptClassOverallPos()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' ClassPos and LevelPos make this same call with ClassID, LevelID and TermID; only the
        ' template differs.
        Dim ds As DataSet = rr.rptOverAllPos(Me.ClassID, Me.LevelID, Me.TermID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Class/ClassPositions.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptLevelOverallPos()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptOverAllPos(Me.ClassID, Me.LevelID, Me.TermID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/LevelPositions.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptGenExamClassPos()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' Descr, the receipt description key, is used here as this report's third filter.
        Dim ds As DataSet = rr.rptGenExamClassPos(TermID, ClassID, Descr)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Class/GenClassPositions.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
    Private Sub rptClassPerform()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptClassPerform(ClassID, TermID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/ClassPerform.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
    ''' <summary>
    ''' Ispermited is passed to the query and also picks between the two templates below.
    ''' </summary>
    Private Sub rptPermitStudents(ByVal Ispermited As Boolean)
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptPermitStudents(Me.ClassID, Me.StudentId, Ispermited)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = ""
        If Ispermited Then
            path = "Finance/PermitedStudents.rpt"
        Else
            path = "Finance/NotPermitedStudents.rpt"
        End If
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptPermits()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptPermits(Me.StudentId, Me.ClassID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/Permits.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub rptCurrentStudents()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptCurrentStudents(Me.LevelID, Me.TermID)

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/CurrentStudent.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindGenBill()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' Boarder converts Boarding to Boolean, so a value other than True or False throws here,
        ' before any document is created.
        Dim ds As DataSet = rr.rptGenericBill(TermID, ClassID, Boarder)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/GenericBill.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub

#Region "Fund Report"

    Private Sub BindStudentFund()
        Dim r As New eReports
        Dim ds As DataSet = r.rptStdFundStatus(StudentId, TermID, ClassID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/StudentFundStatus.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

    Private Sub BindStudentFundBill()
        Dim r As New eReports
        Dim ds As DataSet = r.rptStdFundBill(StudentId, TermID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/stdBill.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

    Private Sub BindStudentFundPaymenst()
        Dim r As New eReports
        Dim ds As DataSet = r.rptStdFundPayments(StudentId, TermID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/StdFundPays.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

    Private Sub BindFundDebtors()
        Dim r As New eReports
        ' The fund Debtors, FullPay and Balances reports share rptFundCurrentBalance with
        ' identical arguments; only the template differs.
        Dim ds As DataSet = r.rptFundCurrentBalance(StudentId, TermID, ClassID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/Debtors.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

    Private Sub BindFundFullPay()
        Dim r As New eReports
        Dim ds As DataSet = r.rptFundCurrentBalance(StudentId, TermID, ClassID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/FullPay.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

    Private Sub BindFundBalances()
        Dim r As New eReports
        Dim ds As DataSet = r.rptFundCurrentBalance(StudentId, TermID, ClassID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/Balances.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

    Private Sub BindTodayFund()
        Dim r As New eReports
        Dim ds As DataSet = r.rptFundTodayPays(StudentId, ClassID)
        Dim path As String
        rd = New ReportDocument
        path = "Fund/TodayFundPay.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub

#End Region
#Region "Library Reports"
    Private Sub BindBibsByCollection()
        Dim rr As New VelveRia.Classes.Reports.eReports
        ' MediaTypeID is never empty here because the property substitutes "0".
        Dim ds As DataSet = rr.rptBibsByCollection(Me.CollectID, Me.MediaTypeID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Library/BibsByCollect.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub
    Private Sub BindBibsByStatus()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptBibsByStatus(Me.StatusID)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Library/BibsByStatus.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
    Private Sub BindOverDueBibs()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptOverdueBibs()
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Library/OverdueBibs.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
    Private Sub BindCopies()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet = rr.rptCopies(Me.Barcode)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Library/Copies.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
#End Region

#End Region

#Region "New Reports"

#Region "Receipt Report"
    ''' <summary>
    ''' Builds its own DataSet, with one receipt row assembled from query-string values plus the
    ''' school information table, instead of querying the payment. When the user has a default
    ''' printer, the receipt is printed there and nothing is exported. Otherwise it goes to the
    ''' browser like the other reports.
    ''' </summary>
    Private Sub BindReceipt()
        Dim crdrecord As String = ""
        ' A non-empty Cashier query value wins; otherwise the current user is recorded on the
        ' receipt.
        If Not String.IsNullOrEmpty(Cashier) Then
            crdrecord = Cashier
        Else
            crdrecord = New GetUser().GetCurrent
        End If
        Dim signPage As Byte() = Nothing
        Dim title As String = ""
        ' The signature is attached only when the school's FinSignatures row has OnBill True. A
        ' missing row or an empty OnBill ends in the empty Catch, because an empty OnBill's
        ' ToString is "", which Boolean.Parse rejects. Either way signPage stays Nothing and title
        ' stays empty.
        Try
            Dim s = FinSignatures.Get(New GetUser().SchoolID)
            Dim onBill As Boolean? = s.OnBill
            If Boolean.Parse(onBill.ToString()) Then
                signPage = s.Signature
                title = s.Title
            End If
        Catch
        End Try

        Dim ds As New DataSet
        ' Copies the rptReceipt table to get its columns and a table that belongs to no DataSet,
        ' then clears it so only the row added below remains.
        Dim dt As DataTable = New Reports().Tables("rptReceipt").Copy()
        Dim dt3 As DataTable = New eReports().rptSchoolInfo()
        dt.Clear()
        With dt.Rows
            ' The array holds 18 values. Their order must match the column order of rptReceipt,
            ' because Rows.Add assigns an object array by position.
            Dim items(17) As Object
            items(0) = PaidDate
            ' Amount is parsed twice, as a Double for the figure and as a Decimal for the text
            ' form. A missing or non-numeric Amount throws here, outside any Try.
            items(1) = Double.Parse(Amount)
            items(2) = NumberToText.Convert(Decimal.Parse(Amount), "GHS").ToUpper()
            items(3) = crdrecord
            items(4) = Descr
            items(5) = PaidBy
            items(6) = ReceiptNo
            ' Nothing when Bal was missing or not a number.
            items(7) = Balance
            items(8) = Name
            items(9) = StudentId
            items(10) = [Class]
            items(11) = Term
            items(12) = AcademicYear
            items(13) = Reprinted
            items(14) = BankName
            items(15) = PaymentVoucher
            items(16) = signPage
            items(17) = title
            .Add(items)

        End With
        ds.Tables.Add(dt)
        ds.Tables.Add(dt3)
        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = ""
        ' Only whether PmtType is empty decides the template. The False argument is the same one
        ' BindItemizedReceipt sets to True.
        If String.IsNullOrEmpty(PmtType) Then
            path = New RecieptTemplate().getTemplatePath(False)
        Else
            path = New RecieptTemplate().getOthPmtTemplatePath(False)
        End If


        reportPath(rd, path)
        rd.SetDataSource(ds)
        ' getDefaultPrinter runs its lookup on each of the two calls. Only Nothing selects the
        ' browser export; any returned name, even an empty one, takes the print branch.
        If Not getDefaultPrinter() Is Nothing Then
            rd.PrintOptions.PrinterName = getDefaultPrinter()
            rd.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            rd.PrintToPrinter(1, False, 0, 0)
        Else
            Response.Clear()
            Response.Buffer = True
            userPreference(rd)
        End If

    End Sub
    ''' <summary>
    ''' Same flow as BindReceipt, with the itemized fee table added between the receipt row and the
    ''' school information.
    ''' </summary>
    Private Sub BindItemizedReceipt()
        Dim crdrecord As String = ""
        If Not String.IsNullOrEmpty(Cashier) Then
            crdrecord = Cashier
        Else
            crdrecord = New GetUser().GetCurrent
        End If
        Dim signPage As Byte() = Nothing
        Dim title As String = ""
        Try
            Dim s = FinSignatures.Get(New GetUser().SchoolID)
            Dim onBill As Boolean? = s.OnBill
            If Boolean.Parse(onBill.ToString()) Then
                signPage = s.Signature
                title = s.Title
            End If
        Catch
        End Try


        Dim ds As New DataSet
        Dim dt As DataTable = New Reports().Tables("rptReceipt").Copy()
        ' Copy gives a table that belongs to no DataSet, which Tables.Add requires.
        Dim feeitems As DataTable = StudentFees.toItemizedReceipt.Copy()
        Dim dt3 As DataTable = New eReports().rptSchoolInfo()
        dt.Clear()
        With dt.Rows
            Dim items(17) As Object
            items(0) = PaidDate
            items(1) = Double.Parse(Amount)
            items(2) = NumberToText.Convert(Decimal.Parse(Amount), "GHS").ToUpper()
            items(3) = crdrecord
            items(4) = Descr
            items(5) = PaidBy
            items(6) = ReceiptNo
            items(7) = Balance
            items(8) = Name
            items(9) = StudentId
            items(10) = [Class]
            items(11) = Term
            items(12) = AcademicYear
            items(13) = Reprinted
            items(14) = BankName
            items(15) = PaymentVoucher

            items(16) = signPage
            items(17) = title
            .Add(items)

        End With
        ds.Tables.Add(dt)
        ds.Tables.Add(feeitems)
        ds.Tables.Add(dt3)

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = ""
        ' Any Sp other than "Fu", including a missing one, uses the configurable itemized
        ' template.
        If Sp <> "Fu" Then
            path = New RecieptTemplate().getTemplatePath(True)
        Else
            path = "Finance/Receipt/TitledItemizedReceipt.rpt"
        End If

        reportPath(rd, path)
        rd.SetDataSource(ds)
        If Not getDefaultPrinter() Is Nothing Then
            rd.PrintOptions.PrinterName = getDefaultPrinter()
            rd.PrintOptions.PaperOrientation = PaperOrientation.Portrait
            rd.PrintToPrinter(1, False, 0, 0)
        Else
            Response.Clear()
            Response.Buffer = True
            userPreference(rd)
        End If

    End Sub
#End Region

    Private Sub rptTodayItemized()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptTodayitemized()

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/TodayItemizedPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)


    End Sub
    Private Sub rptPeriodicItemized()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ' DateFrom and DateTo follow the same Date.Parse rule as the other date-range reports and
        ' throw when missing.
        ds = rr.rptPeriodicItemized(Date.Parse(DateFrom), Date.Parse(DateTo))

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/PeriodicItemizedPayment.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)


    End Sub
    Private Sub rptFeesExpense()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptFeesExpense(Date.Parse(DateFrom), Date.Parse(DateTo))

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/FeesExpense.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)


    End Sub
    Private Sub rptExpenses()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptExpenses(Date.Parse(DateFrom), Date.Parse(DateTo))

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Finance/Expenses.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)


    End Sub

    ''' <summary>
    ''' Takes no query values. The same holds for the non-teaching staff list below.
    ''' </summary>
    Private Sub rptStaffList()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptStaffList()

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Teachers/StaffList.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub

    Private Sub rptNonTeachingStaff()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptNonTeachStaff()

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "Teachers/NonStaffList.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)

    End Sub

    ''' <summary>
    ''' Reads NoSign.JPG from the NoSign folder one level above this page, scales it to 128 by 103
    ''' pixels and returns it as BMP bytes for the terminal report query. Both bitmaps are disposed
    ''' before returning, and ToArray copies the bytes out of the stream. A missing file throws from
    ''' the Bitmap constructor, which stops the report.
    ''' </summary>
    Private Function getNoSign() As Byte()
        Dim noSign As New System.Drawing.Bitmap(Server.MapPath("../NoSign/NoSign.JPG"))
        Dim imageStream As New System.IO.MemoryStream
        Dim width As Integer = 128
        Dim height As Integer = 103
        Dim objNewImage As New System.Drawing.Bitmap(noSign, width, height)
        objNewImage.Save(imageStream, System.Drawing.Imaging.ImageFormat.Bmp)
        objNewImage.Dispose()
        noSign.Dispose()
        Return imageStream.ToArray()
    End Function
#Region "Statistics"
    ''' <summary>
    ''' Filters only by TermID and exports through the usual single-report path.
    ''' </summary>
    Private Sub BindStatistics()
        Dim rr As New VelveRia.Classes.Reports.eReports
        Dim ds As DataSet
        ds = rr.rptStatistics(TermID)

        Dim path As String
        rd = New CrystalDecisions.CrystalReports.Engine.ReportDocument
        path = "School/Stats/Stats.rpt"
        reportPath(rd, path)
        rd.SetDataSource(ds)
        Response.Clear()
        Response.Buffer = True
        userPreference(rd)
    End Sub
#End Region


#End Region

#End Region

End Class

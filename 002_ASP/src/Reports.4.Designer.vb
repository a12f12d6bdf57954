Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablerptSchoolInfo = CType(MyBase.Tables("rptSchoolInfo"),rptSchoolInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptSchoolInfo) Is Nothing) Then
                Me.tablerptSchoolInfo.InitVars
            End If
        End If
        Me.tablerptBibsByCollection = CType(MyBase.Tables("rptBibsByCollection"),rptBibsByCollectionDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptBibsByCollection) Is Nothing) Then
                Me.tablerptBibsByCollection.InitVars
            End If
        End If
        Me.tablerptBibsByStatus = CType(MyBase.Tables("rptBibsByStatus"),rptBibsByStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptBibsByStatus) Is Nothing) Then
                Me.tablerptBibsByStatus.InitVars
            End If
        End If
        Me.tablerptCopies = CType(MyBase.Tables("rptCopies"),rptCopiesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptCopies) Is Nothing) Then
                Me.tablerptCopies.InitVars
            End If
        End If
        Me.tablerptOverdueBibs = CType(MyBase.Tables("rptOverdueBibs"),rptOverdueBibsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptOverdueBibs) Is Nothing) Then
                Me.tablerptOverdueBibs.InitVars
            End If
        End If
        Me.tablerptStudentDemo = CType(MyBase.Tables("rptStudentDemo"),rptStudentDemoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStudentDemo) Is Nothing) Then
                Me.tablerptStudentDemo.InitVars
            End If
        End If
        Me.tablerptAdmissionList = CType(MyBase.Tables("rptAdmissionList"),rptAdmissionListDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptAdmissionList) Is Nothing) Then
                Me.tablerptAdmissionList.InitVars
            End If
        End If
        Me.tablerptClassList = CType(MyBase.Tables("rptClassList"),rptClassListDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptClassList) Is Nothing) Then
                Me.tablerptClassList.InitVars
            End If
        End If
        Me.tablerptClassTeacher = CType(MyBase.Tables("rptClassTeacher"),rptClassTeacherDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptClassTeacher) Is Nothing) Then
                Me.tablerptClassTeacher.InitVars
            End If
        End If
        Me.tablerptStdAssessment = CType(MyBase.Tables("rptStdAssessment"),rptStdAssessmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdAssessment) Is Nothing) Then
                Me.tablerptStdAssessment.InitVars
            End If
        End If
        Me.tablerptStdDenomination = CType(MyBase.Tables("rptStdDenomination"),rptStdDenominationDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdDenomination) Is Nothing) Then
                Me.tablerptStdDenomination.InitVars
            End If
        End If
        Me.tablerptStdHouse = CType(MyBase.Tables("rptStdHouse"),rptStdHouseDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdHouse) Is Nothing) Then
                Me.tablerptStdHouse.InitVars
            End If
        End If
        Me.tablerptStdLevel = CType(MyBase.Tables("rptStdLevel"),rptStdLevelDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdLevel) Is Nothing) Then
                Me.tablerptStdLevel.InitVars
            End If
        End If
        Me.tablerptStdPrograms = CType(MyBase.Tables("rptStdPrograms"),rptStdProgramsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdPrograms) Is Nothing) Then
                Me.tablerptStdPrograms.InitVars
            End If
        End If
        Me.tablerptStdScholarship = CType(MyBase.Tables("rptStdScholarship"),rptStdScholarshipDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdScholarship) Is Nothing) Then
                Me.tablerptStdScholarship.InitVars
            End If
        End If
        Me.tablerptStdStatus = CType(MyBase.Tables("rptStdStatus"),rptStdStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdStatus) Is Nothing) Then
                Me.tablerptStdStatus.InitVars
            End If
        End If
        Me.tablerptTeacherDemo = CType(MyBase.Tables("rptTeacherDemo"),rptTeacherDemoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTeacherDemo) Is Nothing) Then
                Me.tablerptTeacherDemo.InitVars
            End If
        End If
        Me.tablerptTeacherSubjects = CType(MyBase.Tables("rptTeacherSubjects"),rptTeacherSubjectsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTeacherSubjects) Is Nothing) Then
                Me.tablerptTeacherSubjects.InitVars
            End If
        End If
        Me.tablerptStdTerminalRptDetails = CType(MyBase.Tables("rptStdTerminalRptDetails"),rptStdTerminalRptDetailsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdTerminalRptDetails) Is Nothing) Then
                Me.tablerptStdTerminalRptDetails.InitVars
            End If
        End If
        Me.tablerptStudentRemarks = CType(MyBase.Tables("rptStudentRemarks"),rptStudentRemarksDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStudentRemarks) Is Nothing) Then
                Me.tablerptStudentRemarks.InitVars
            End If
        End If
        Me.tablerptCurrentBalance = CType(MyBase.Tables("rptCurrentBalance"),rptCurrentBalanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptCurrentBalance) Is Nothing) Then
                Me.tablerptCurrentBalance.InitVars
            End If
        End If
        Me.tablerptBalanceBFwd = CType(MyBase.Tables("rptBalanceBFwd"),rptBalanceBFwdDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptBalanceBFwd) Is Nothing) Then
                Me.tablerptBalanceBFwd.InitVars
            End If
        End If
        Me.tablerptTermPayments = CType(MyBase.Tables("rptTermPayments"),rptTermPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTermPayments) Is Nothing) Then
                Me.tablerptTermPayments.InitVars
            End If
        End If
        Me.tablegetClassFees = CType(MyBase.Tables("getClassFees"),getClassFeesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegetClassFees) Is Nothing) Then
                Me.tablegetClassFees.InitVars
            End If
        End If
        Me.tablegetAddFees = CType(MyBase.Tables("getAddFees"),getAddFeesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegetAddFees) Is Nothing) Then
                Me.tablegetAddFees.InitVars
            End If
        End If
        Me.tablegetStudentScholarship = CType(MyBase.Tables("getStudentScholarship"),getStudentScholarshipDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegetStudentScholarship) Is Nothing) Then
                Me.tablegetStudentScholarship.InitVars
            End If
        End If
        Me.tablerptAllCombinedPayments = CType(MyBase.Tables("rptAllCombinedPayments"),rptAllCombinedPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptAllCombinedPayments) Is Nothing) Then
                Me.tablerptAllCombinedPayments.InitVars
            End If
        End If
        Me.tablerptAllOtherPayments = CType(MyBase.Tables("rptAllOtherPayments"),rptAllOtherPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptAllOtherPayments) Is Nothing) Then
                Me.tablerptAllOtherPayments.InitVars
            End If
        End If
        Me.tablerptTodayFeesPayments = CType(MyBase.Tables("rptTodayFeesPayments"),rptTodayFeesPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTodayFeesPayments) Is Nothing) Then
                Me.tablerptTodayFeesPayments.InitVars
            End If
        End If
        Me.tablerptTodayOtherPayments = CType(MyBase.Tables("rptTodayOtherPayments"),rptTodayOtherPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTodayOtherPayments) Is Nothing) Then
                Me.tablerptTodayOtherPayments.InitVars
            End If
        End If
        Me.tablerptTodayCombinedPayments = CType(MyBase.Tables("rptTodayCombinedPayments"),rptTodayCombinedPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTodayCombinedPayments) Is Nothing) Then
                Me.tablerptTodayCombinedPayments.InitVars
            End If
        End If
        Me.tableStudentBillPart = CType(MyBase.Tables("StudentBillPart"),StudentBillPartDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStudentBillPart) Is Nothing) Then
                Me.tableStudentBillPart.InitVars
            End If
        End If
        Me.tablerptPermitStudents = CType(MyBase.Tables("rptPermitStudents"),rptPermitStudentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptPermitStudents) Is Nothing) Then
                Me.tablerptPermitStudents.InitVars
            End If
        End If
        Me.tablerptCurrentStudents = CType(MyBase.Tables("rptCurrentStudents"),rptCurrentStudentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptCurrentStudents) Is Nothing) Then
                Me.tablerptCurrentStudents.InitVars
            End If
        End If
        Me.tablerptGradeRef = CType(MyBase.Tables("rptGradeRef"),rptGradeRefDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptGradeRef) Is Nothing) Then
                Me.tablerptGradeRef.InitVars
            End If
        End If
        Me.tablerptOverAllPos = CType(MyBase.Tables("rptOverAllPos"),rptOverAllPosDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptOverAllPos) Is Nothing) Then
                Me.tablerptOverAllPos.InitVars
            End If
        End If
        Me.tablerptStdTerminalRpt = CType(MyBase.Tables("rptStdTerminalRpt"),rptStdTerminalRptDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdTerminalRpt) Is Nothing) Then
                Me.tablerptStdTerminalRpt.InitVars
            End If
        End If
        Me.tablerptTodayItemized = CType(MyBase.Tables("rptTodayItemized"),rptTodayItemizedDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTodayItemized) Is Nothing) Then
                Me.tablerptTodayItemized.InitVars
            End If
        End If
        Me.tablerptPeriodicItemized = CType(MyBase.Tables("rptPeriodicItemized"),rptPeriodicItemizedDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptPeriodicItemized) Is Nothing) Then
                Me.tablerptPeriodicItemized.InitVars
            End If
        End If
        Me.tablerptBalBfwd = CType(MyBase.Tables("rptBalBfwd"),rptBalBfwdDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptBalBfwd) Is Nothing) Then
                Me.tablerptBalBfwd.InitVars
            End If
        End If
        Me.tablerptFeesExpense = CType(MyBase.Tables("rptFeesExpense"),rptFeesExpenseDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptFeesExpense) Is Nothing) Then
                Me.tablerptFeesExpense.InitVars
            End If
        End If
        Me.tablerptExpenses = CType(MyBase.Tables("rptExpenses"),rptExpensesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptExpenses) Is Nothing) Then
                Me.tablerptExpenses.InitVars
            End If
        End If
        Me.tablerptFinSignature = CType(MyBase.Tables("rptFinSignature"),rptFinSignatureDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptFinSignature) Is Nothing) Then
                Me.tablerptFinSignature.InitVars
            End If
        End If
        Me.tablerptAllFeesPayments = CType(MyBase.Tables("rptAllFeesPayments"),rptAllFeesPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptAllFeesPayments) Is Nothing) Then
                Me.tablerptAllFeesPayments.InitVars
            End If
        End If
        Me.tablerptStdDorm = CType(MyBase.Tables("rptStdDorm"),rptStdDormDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdDorm) Is Nothing) Then
                Me.tablerptStdDorm.InitVars
            End If
        End If
        Me.tablerptGuardAddress = CType(MyBase.Tables("rptGuardAddress"),rptGuardAddressDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptGuardAddress) Is Nothing) Then
                Me.tablerptGuardAddress.InitVars
            End If
        End If
        Me.tablerptClassPerform = CType(MyBase.Tables("rptClassPerform"),rptClassPerformDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptClassPerform) Is Nothing) Then
                Me.tablerptClassPerform.InitVars
            End If
        End If
        Me.tablerptStdTranscript = CType(MyBase.Tables("rptStdTranscript"),rptStdTranscriptDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStdTranscript) Is Nothing) Then
                Me.tablerptStdTranscript.InitVars
            End If
        End If
        Me.tablerptStudentInfo = CType(MyBase.Tables("rptStudentInfo"),rptStudentInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStudentInfo) Is Nothing) Then
                Me.tablerptStudentInfo.InitVars
            End If
        End If
        Me.tablerptGenExamClassPos = CType(MyBase.Tables("rptGenExamClassPos"),rptGenExamClassPosDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptGenExamClassPos) Is Nothing) Then
                Me.tablerptGenExamClassPos.InitVars
            End If
        End If
        Me.tablerptStudentProgress = CType(MyBase.Tables("rptStudentProgress"),rptStudentProgressDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStudentProgress) Is Nothing) Then
                Me.tablerptStudentProgress.InitVars
            End If
        End If
        Me.tablerptIndGenExam = CType(MyBase.Tables("rptIndGenExam"),rptIndGenExamDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptIndGenExam) Is Nothing) Then
                Me.tablerptIndGenExam.InitVars
            End If
        End If
        Me.tablerptNonTeachStaff = CType(MyBase.Tables("rptNonTeachStaff"),rptNonTeachStaffDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptNonTeachStaff) Is Nothing) Then
                Me.tablerptNonTeachStaff.InitVars
            End If
        End If
        Me.tablerptStatSexAll = CType(MyBase.Tables("rptStatSexAll"),rptStatSexAllDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexAll) Is Nothing) Then
                Me.tablerptStatSexAll.InitVars
            End If
        End If
        Me.tablerptStatSexCities = CType(MyBase.Tables("rptStatSexCities"),rptStatSexCitiesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexCities) Is Nothing) Then
                Me.tablerptStatSexCities.InitVars
            End If
        End If
        Me.tablerptStatSexClassCategory = CType(MyBase.Tables("rptStatSexClassCategory"),rptStatSexClassCategoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexClassCategory) Is Nothing) Then
                Me.tablerptStatSexClassCategory.InitVars
            End If
        End If
        Me.tablerptStatSexClasses = CType(MyBase.Tables("rptStatSexClasses"),rptStatSexClassesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexClasses) Is Nothing) Then
                Me.tablerptStatSexClasses.InitVars
            End If
        End If
        Me.tablerptStatSexClassGroups = CType(MyBase.Tables("rptStatSexClassGroups"),rptStatSexClassGroupsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexClassGroups) Is Nothing) Then
                Me.tablerptStatSexClassGroups.InitVars
            End If
        End If
        Me.tablerptStatSexDenomination = CType(MyBase.Tables("rptStatSexDenomination"),rptStatSexDenominationDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexDenomination) Is Nothing) Then
                Me.tablerptStatSexDenomination.InitVars
            End If
        End If
        Me.tablerptStatSexDisability = CType(MyBase.Tables("rptStatSexDisability"),rptStatSexDisabilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexDisability) Is Nothing) Then
                Me.tablerptStatSexDisability.InitVars
            End If
        End If
        Me.tablerptStatSexDormitory = CType(MyBase.Tables("rptStatSexDormitory"),rptStatSexDormitoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexDormitory) Is Nothing) Then
                Me.tablerptStatSexDormitory.InitVars
            End If
        End If
        Me.tablerptStatSexNationality = CType(MyBase.Tables("rptStatSexNationality"),rptStatSexNationalityDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexNationality) Is Nothing) Then
                Me.tablerptStatSexNationality.InitVars
            End If
        End If
        Me.tablerptStatSexProgram = CType(MyBase.Tables("rptStatSexProgram"),rptStatSexProgramDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexProgram) Is Nothing) Then
                Me.tablerptStatSexProgram.InitVars
            End If
        End If
        Me.tablerptStatSexReligion = CType(MyBase.Tables("rptStatSexReligion"),rptStatSexReligionDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexReligion) Is Nothing) Then
                Me.tablerptStatSexReligion.InitVars
            End If
        End If
        Me.tablerptStatSexResStatus = CType(MyBase.Tables("rptStatSexResStatus"),rptStatSexResStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexResStatus) Is Nothing) Then
                Me.tablerptStatSexResStatus.InitVars
            End If
        End If
        Me.tablerptStatSexScholarship = CType(MyBase.Tables("rptStatSexScholarship"),rptStatSexScholarshipDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptStatSexScholarship) Is Nothing) Then
                Me.tablerptStatSexScholarship.InitVars
            End If
        End If
        Me.tablerptTermFundPays = CType(MyBase.Tables("rptTermFundPays"),rptTermFundPaysDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTermFundPays) Is Nothing) Then
                Me.tablerptTermFundPays.InitVars
            End If
        End If
        Me.tablerptFundCurrentBalance = CType(MyBase.Tables("rptFundCurrentBalance"),rptFundCurrentBalanceDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptFundCurrentBalance) Is Nothing) Then
                Me.tablerptFundCurrentBalance.InitVars
            End If
        End If
        Me.tablegetFund = CType(MyBase.Tables("getFund"),getFundDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegetFund) Is Nothing) Then
                Me.tablegetFund.InitVars
            End If
        End If
        Me.tablerptFundBalBfwd = CType(MyBase.Tables("rptFundBalBfwd"),rptFundBalBfwdDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptFundBalBfwd) Is Nothing) Then
                Me.tablerptFundBalBfwd.InitVars
            End If
        End If
        Me.tablerptFundSign = CType(MyBase.Tables("rptFundSign"),rptFundSignDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptFundSign) Is Nothing) Then
                Me.tablerptFundSign.InitVars
            End If
        End If
        Me.tablerptTodayFundPayments = CType(MyBase.Tables("rptTodayFundPayments"),rptTodayFundPaymentsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptTodayFundPayments) Is Nothing) Then
                Me.tablerptTodayFundPayments.InitVars
            End If
        End If
        Me.tablerptGenericBill = CType(MyBase.Tables("rptGenericBill"),rptGenericBillDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptGenericBill) Is Nothing) Then
                Me.tablerptGenericBill.InitVars
            End If
        End If
        Me.tablerptReceipt = CType(MyBase.Tables("rptReceipt"),rptReceiptDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptReceipt) Is Nothing) Then
                Me.tablerptReceipt.InitVars
            End If
        End If
        Me.tableTerminalrptSign = CType(MyBase.Tables("TerminalrptSign"),TerminalrptSignDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTerminalrptSign) Is Nothing) Then
                Me.tableTerminalrptSign.InitVars
            End If
        End If
        Me.tablerptPermits = CType(MyBase.Tables("rptPermits"),rptPermitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptPermits) Is Nothing) Then
                Me.tablerptPermits.InitVars
            End If
        End If
        Me.tablerptItemizedData = CType(MyBase.Tables("rptItemizedData"),rptItemizedDataDataTable)
        If (initTable = true) Then
            If (Not (Me.tablerptItemizedData) Is Nothing) Then
                Me.tablerptItemizedData.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "Reports"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Reports.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablerptSchoolInfo = New rptSchoolInfoDataTable()
        MyBase.Tables.Add(Me.tablerptSchoolInfo)
        Me.tablerptBibsByCollection = New rptBibsByCollectionDataTable()
        MyBase.Tables.Add(Me.tablerptBibsByCollection)
        Me.tablerptBibsByStatus = New rptBibsByStatusDataTable()
        MyBase.Tables.Add(Me.tablerptBibsByStatus)
        Me.tablerptCopies = New rptCopiesDataTable()
        MyBase.Tables.Add(Me.tablerptCopies)
        Me.tablerptOverdueBibs = New rptOverdueBibsDataTable()
        MyBase.Tables.Add(Me.tablerptOverdueBibs)
        Me.tablerptStudentDemo = New rptStudentDemoDataTable()
        MyBase.Tables.Add(Me.tablerptStudentDemo)
        Me.tablerptAdmissionList = New rptAdmissionListDataTable()
        MyBase.Tables.Add(Me.tablerptAdmissionList)
        Me.tablerptClassList = New rptClassListDataTable()
        MyBase.Tables.Add(Me.tablerptClassList)
        Me.tablerptClassTeacher = New rptClassTeacherDataTable()
        MyBase.Tables.Add(Me.tablerptClassTeacher)
        Me.tablerptStdAssessment = New rptStdAssessmentDataTable()
        MyBase.Tables.Add(Me.tablerptStdAssessment)
        Me.tablerptStdDenomination = New rptStdDenominationDataTable()
        MyBase.Tables.Add(Me.tablerptStdDenomination)
        Me.tablerptStdHouse = New rptStdHouseDataTable()
        MyBase.Tables.Add(Me.tablerptStdHouse)
        Me.tablerptStdLevel = New rptStdLevelDataTable()
        MyBase.Tables.Add(Me.tablerptStdLevel)
        Me.tablerptStdPrograms = New rptStdProgramsDataTable()
        MyBase.Tables.Add(Me.tablerptStdPrograms)
        Me.tablerptStdScholarship = New rptStdScholarshipDataTable()
        MyBase.Tables.Add(Me.tablerptStdScholarship)
        Me.tablerptStdStatus = New rptStdStatusDataTable()
        MyBase.Tables.Add(Me.tablerptStdStatus)
        Me.tablerptTeacherDemo = New rptTeacherDemoDataTable()
        MyBase.Tables.Add(Me.tablerptTeacherDemo)
        Me.tablerptTeacherSubjects = New rptTeacherSubjectsDataTable()
        MyBase.Tables.Add(Me.tablerptTeacherSubjects)
        Me.tablerptStdTerminalRptDetails = New rptStdTerminalRptDetailsDataTable()
        MyBase.Tables.Add(Me.tablerptStdTerminalRptDetails)
        Me.tablerptStudentRemarks = New rptStudentRemarksDataTable()
        MyBase.Tables.Add(Me.tablerptStudentRemarks)
        Me.tablerptCurrentBalance = New rptCurrentBalanceDataTable()
        MyBase.Tables.Add(Me.tablerptCurrentBalance)
        Me.tablerptBalanceBFwd = New rptBalanceBFwdDataTable()
        MyBase.Tables.Add(Me.tablerptBalanceBFwd)
        Me.tablerptTermPayments = New rptTermPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptTermPayments)
        Me.tablegetClassFees = New getClassFeesDataTable()
        MyBase.Tables.Add(Me.tablegetClassFees)
        Me.tablegetAddFees = New getAddFeesDataTable()
        MyBase.Tables.Add(Me.tablegetAddFees)
        Me.tablegetStudentScholarship = New getStudentScholarshipDataTable()
        MyBase.Tables.Add(Me.tablegetStudentScholarship)
        Me.tablerptAllCombinedPayments = New rptAllCombinedPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptAllCombinedPayments)
        Me.tablerptAllOtherPayments = New rptAllOtherPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptAllOtherPayments)
        Me.tablerptTodayFeesPayments = New rptTodayFeesPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptTodayFeesPayments)
        Me.tablerptTodayOtherPayments = New rptTodayOtherPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptTodayOtherPayments)
        Me.tablerptTodayCombinedPayments = New rptTodayCombinedPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptTodayCombinedPayments)
        Me.tableStudentBillPart = New StudentBillPartDataTable()
        MyBase.Tables.Add(Me.tableStudentBillPart)
        Me.tablerptPermitStudents = New rptPermitStudentsDataTable()
        MyBase.Tables.Add(Me.tablerptPermitStudents)
        Me.tablerptCurrentStudents = New rptCurrentStudentsDataTable()
        MyBase.Tables.Add(Me.tablerptCurrentStudents)
        Me.tablerptGradeRef = New rptGradeRefDataTable()
        MyBase.Tables.Add(Me.tablerptGradeRef)
        Me.tablerptOverAllPos = New rptOverAllPosDataTable()
        MyBase.Tables.Add(Me.tablerptOverAllPos)
        Me.tablerptStdTerminalRpt = New rptStdTerminalRptDataTable()
        MyBase.Tables.Add(Me.tablerptStdTerminalRpt)
        Me.tablerptTodayItemized = New rptTodayItemizedDataTable()
        MyBase.Tables.Add(Me.tablerptTodayItemized)
        Me.tablerptPeriodicItemized = New rptPeriodicItemizedDataTable()
        MyBase.Tables.Add(Me.tablerptPeriodicItemized)
        Me.tablerptBalBfwd = New rptBalBfwdDataTable()
        MyBase.Tables.Add(Me.tablerptBalBfwd)
        Me.tablerptFeesExpense = New rptFeesExpenseDataTable()
        MyBase.Tables.Add(Me.tablerptFeesExpense)
        Me.tablerptExpenses = New rptExpensesDataTable()
        MyBase.Tables.Add(Me.tablerptExpenses)
        Me.tablerptFinSignature = New rptFinSignatureDataTable()
        MyBase.Tables.Add(Me.tablerptFinSignature)
        Me.tablerptAllFeesPayments = New rptAllFeesPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptAllFeesPayments)
        Me.tablerptStdDorm = New rptStdDormDataTable()
        MyBase.Tables.Add(Me.tablerptStdDorm)
        Me.tablerptGuardAddress = New rptGuardAddressDataTable()
        MyBase.Tables.Add(Me.tablerptGuardAddress)
        Me.tablerptClassPerform = New rptClassPerformDataTable()
        MyBase.Tables.Add(Me.tablerptClassPerform)
        Me.tablerptStdTranscript = New rptStdTranscriptDataTable()
        MyBase.Tables.Add(Me.tablerptStdTranscript)
        Me.tablerptStudentInfo = New rptStudentInfoDataTable()
        MyBase.Tables.Add(Me.tablerptStudentInfo)
        Me.tablerptGenExamClassPos = New rptGenExamClassPosDataTable()
        MyBase.Tables.Add(Me.tablerptGenExamClassPos)
        Me.tablerptStudentProgress = New rptStudentProgressDataTable()
        MyBase.Tables.Add(Me.tablerptStudentProgress)
        Me.tablerptIndGenExam = New rptIndGenExamDataTable()
        MyBase.Tables.Add(Me.tablerptIndGenExam)
        Me.tablerptNonTeachStaff = New rptNonTeachStaffDataTable()
        MyBase.Tables.Add(Me.tablerptNonTeachStaff)
        Me.tablerptStatSexAll = New rptStatSexAllDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexAll)
        Me.tablerptStatSexCities = New rptStatSexCitiesDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexCities)
        Me.tablerptStatSexClassCategory = New rptStatSexClassCategoryDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexClassCategory)
        Me.tablerptStatSexClasses = New rptStatSexClassesDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexClasses)
        Me.tablerptStatSexClassGroups = New rptStatSexClassGroupsDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexClassGroups)
        Me.tablerptStatSexDenomination = New rptStatSexDenominationDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexDenomination)
        Me.tablerptStatSexDisability = New rptStatSexDisabilityDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexDisability)
        Me.tablerptStatSexDormitory = New rptStatSexDormitoryDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexDormitory)
        Me.tablerptStatSexNationality = New rptStatSexNationalityDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexNationality)
        Me.tablerptStatSexProgram = New rptStatSexProgramDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexProgram)
        Me.tablerptStatSexReligion = New rptStatSexReligionDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexReligion)
        Me.tablerptStatSexResStatus = New rptStatSexResStatusDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexResStatus)
        Me.tablerptStatSexScholarship = New rptStatSexScholarshipDataTable()
        MyBase.Tables.Add(Me.tablerptStatSexScholarship)
        Me.tablerptTermFundPays = New rptTermFundPaysDataTable()
        MyBase.Tables.Add(Me.tablerptTermFundPays)
        Me.tablerptFundCurrentBalance = New rptFundCurrentBalanceDataTable()
        MyBase.Tables.Add(Me.tablerptFundCurrentBalance)
        Me.tablegetFund = New getFundDataTable()
        MyBase.Tables.Add(Me.tablegetFund)
        Me.tablerptFundBalBfwd = New rptFundBalBfwdDataTable()
        MyBase.Tables.Add(Me.tablerptFundBalBfwd)
        Me.tablerptFundSign = New rptFundSignDataTable()
        MyBase.Tables.Add(Me.tablerptFundSign)
        Me.tablerptTodayFundPayments = New rptTodayFundPaymentsDataTable()
        MyBase.Tables.Add(Me.tablerptTodayFundPayments)
        Me.tablerptGenericBill = New rptGenericBillDataTable()
        MyBase.Tables.Add(Me.tablerptGenericBill)
        Me.tablerptReceipt = New rptReceiptDataTable()
        MyBase.Tables.Add(Me.tablerptReceipt)
        Me.tableTerminalrptSign = New TerminalrptSignDataTable()
        MyBase.Tables.Add(Me.tableTerminalrptSign)
        Me.tablerptPermits = New rptPermitsDataTable()
        MyBase.Tables.Add(Me.tablerptPermits)
        Me.tablerptItemizedData = New rptItemizedDataDataTable()
        MyBase.Tables.Add(Me.tablerptItemizedData)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptSchoolInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptBibsByCollection() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptBibsByStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCopies() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptOverdueBibs() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStudentDemo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptAdmissionList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptClassList() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptClassTeacher() As Boolean
        Return false
    End Function
    
End Class

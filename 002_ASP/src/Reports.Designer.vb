<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Reports"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Private tablerptSchoolInfo As rptSchoolInfoDataTable
    
    Private tablerptBibsByCollection As rptBibsByCollectionDataTable
    
    Private tablerptBibsByStatus As rptBibsByStatusDataTable
    
    Private tablerptCopies As rptCopiesDataTable
    
    Private tablerptOverdueBibs As rptOverdueBibsDataTable
    
    Private tablerptStudentDemo As rptStudentDemoDataTable
    
    Private tablerptAdmissionList As rptAdmissionListDataTable
    
    Private tablerptClassList As rptClassListDataTable
    
    Private tablerptClassTeacher As rptClassTeacherDataTable
    
    Private tablerptStdAssessment As rptStdAssessmentDataTable
    
    Private tablerptStdDenomination As rptStdDenominationDataTable
    
    Private tablerptStdHouse As rptStdHouseDataTable
    
    Private tablerptStdLevel As rptStdLevelDataTable
    
    Private tablerptStdPrograms As rptStdProgramsDataTable
    
    Private tablerptStdScholarship As rptStdScholarshipDataTable
    
    Private tablerptStdStatus As rptStdStatusDataTable
    
    Private tablerptTeacherDemo As rptTeacherDemoDataTable
    
    Private tablerptTeacherSubjects As rptTeacherSubjectsDataTable
    
    Private tablerptStdTerminalRptDetails As rptStdTerminalRptDetailsDataTable
    
    Private tablerptStudentRemarks As rptStudentRemarksDataTable
    
    Private tablerptCurrentBalance As rptCurrentBalanceDataTable
    
    Private tablerptBalanceBFwd As rptBalanceBFwdDataTable
    
    Private tablerptTermPayments As rptTermPaymentsDataTable
    
    Private tablegetClassFees As getClassFeesDataTable
    
    Private tablegetAddFees As getAddFeesDataTable
    
    Private tablegetStudentScholarship As getStudentScholarshipDataTable
    
    Private tablerptAllCombinedPayments As rptAllCombinedPaymentsDataTable
    
    Private tablerptAllOtherPayments As rptAllOtherPaymentsDataTable
    
    Private tablerptTodayFeesPayments As rptTodayFeesPaymentsDataTable
    
    Private tablerptTodayOtherPayments As rptTodayOtherPaymentsDataTable
    
    Private tablerptTodayCombinedPayments As rptTodayCombinedPaymentsDataTable
    
    Private tableStudentBillPart As StudentBillPartDataTable
    
    Private tablerptPermitStudents As rptPermitStudentsDataTable
    
    Private tablerptCurrentStudents As rptCurrentStudentsDataTable
    
    Private tablerptGradeRef As rptGradeRefDataTable
    
    Private tablerptOverAllPos As rptOverAllPosDataTable
    
    Private tablerptStdTerminalRpt As rptStdTerminalRptDataTable
    
    Private tablerptTodayItemized As rptTodayItemizedDataTable
    
    Private tablerptPeriodicItemized As rptPeriodicItemizedDataTable
    
    Private tablerptBalBfwd As rptBalBfwdDataTable
    
    Private tablerptFeesExpense As rptFeesExpenseDataTable
    
    Private tablerptExpenses As rptExpensesDataTable
    
    Private tablerptFinSignature As rptFinSignatureDataTable
    
    Private tablerptAllFeesPayments As rptAllFeesPaymentsDataTable
    
    Private tablerptStdDorm As rptStdDormDataTable
    
    Private tablerptGuardAddress As rptGuardAddressDataTable
    
    Private tablerptClassPerform As rptClassPerformDataTable
    
    Private tablerptStdTranscript As rptStdTranscriptDataTable
    
    Private tablerptStudentInfo As rptStudentInfoDataTable
    
    Private tablerptGenExamClassPos As rptGenExamClassPosDataTable
    
    Private tablerptStudentProgress As rptStudentProgressDataTable
    
    Private tablerptIndGenExam As rptIndGenExamDataTable
    
    Private tablerptNonTeachStaff As rptNonTeachStaffDataTable
    
    Private tablerptStatSexAll As rptStatSexAllDataTable
    
    Private tablerptStatSexCities As rptStatSexCitiesDataTable
    
    Private tablerptStatSexClassCategory As rptStatSexClassCategoryDataTable
    
    Private tablerptStatSexClasses As rptStatSexClassesDataTable
    
    Private tablerptStatSexClassGroups As rptStatSexClassGroupsDataTable
    
    Private tablerptStatSexDenomination As rptStatSexDenominationDataTable
    
    Private tablerptStatSexDisability As rptStatSexDisabilityDataTable
    
    Private tablerptStatSexDormitory As rptStatSexDormitoryDataTable
    
    Private tablerptStatSexNationality As rptStatSexNationalityDataTable
    
    Private tablerptStatSexProgram As rptStatSexProgramDataTable
    
    Private tablerptStatSexReligion As rptStatSexReligionDataTable
    
    Private tablerptStatSexResStatus As rptStatSexResStatusDataTable
    
    Private tablerptStatSexScholarship As rptStatSexScholarshipDataTable
    
    Private tablerptTermFundPays As rptTermFundPaysDataTable
    
    Private tablerptFundCurrentBalance As rptFundCurrentBalanceDataTable
    
    Private tablegetFund As getFundDataTable
    
    Private tablerptFundBalBfwd As rptFundBalBfwdDataTable
    
    Private tablerptFundSign As rptFundSignDataTable
    
    Private tablerptTodayFundPayments As rptTodayFundPaymentsDataTable
    
    Private tablerptGenericBill As rptGenericBillDataTable
    
    Private tablerptReceipt As rptReceiptDataTable
    
    Private tableTerminalrptSign As TerminalrptSignDataTable
    
    Private tablerptPermits As rptPermitsDataTable
    
    Private tablerptItemizedData As rptItemizedDataDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("rptSchoolInfo")) Is Nothing) Then
                MyBase.Tables.Add(New rptSchoolInfoDataTable(ds.Tables("rptSchoolInfo")))
            End If
            If (Not (ds.Tables("rptBibsByCollection")) Is Nothing) Then
                MyBase.Tables.Add(New rptBibsByCollectionDataTable(ds.Tables("rptBibsByCollection")))
            End If
            If (Not (ds.Tables("rptBibsByStatus")) Is Nothing) Then
                MyBase.Tables.Add(New rptBibsByStatusDataTable(ds.Tables("rptBibsByStatus")))
            End If
            If (Not (ds.Tables("rptCopies")) Is Nothing) Then
                MyBase.Tables.Add(New rptCopiesDataTable(ds.Tables("rptCopies")))
            End If
            If (Not (ds.Tables("rptOverdueBibs")) Is Nothing) Then
                MyBase.Tables.Add(New rptOverdueBibsDataTable(ds.Tables("rptOverdueBibs")))
            End If
            If (Not (ds.Tables("rptStudentDemo")) Is Nothing) Then
                MyBase.Tables.Add(New rptStudentDemoDataTable(ds.Tables("rptStudentDemo")))
            End If
            If (Not (ds.Tables("rptAdmissionList")) Is Nothing) Then
                MyBase.Tables.Add(New rptAdmissionListDataTable(ds.Tables("rptAdmissionList")))
            End If
            If (Not (ds.Tables("rptClassList")) Is Nothing) Then
                MyBase.Tables.Add(New rptClassListDataTable(ds.Tables("rptClassList")))
            End If
            If (Not (ds.Tables("rptClassTeacher")) Is Nothing) Then
                MyBase.Tables.Add(New rptClassTeacherDataTable(ds.Tables("rptClassTeacher")))
            End If
            If (Not (ds.Tables("rptStdAssessment")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdAssessmentDataTable(ds.Tables("rptStdAssessment")))
            End If
            If (Not (ds.Tables("rptStdDenomination")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdDenominationDataTable(ds.Tables("rptStdDenomination")))
            End If
            If (Not (ds.Tables("rptStdHouse")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdHouseDataTable(ds.Tables("rptStdHouse")))
            End If
            If (Not (ds.Tables("rptStdLevel")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdLevelDataTable(ds.Tables("rptStdLevel")))
            End If
            If (Not (ds.Tables("rptStdPrograms")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdProgramsDataTable(ds.Tables("rptStdPrograms")))
            End If
            If (Not (ds.Tables("rptStdScholarship")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdScholarshipDataTable(ds.Tables("rptStdScholarship")))
            End If
            If (Not (ds.Tables("rptStdStatus")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdStatusDataTable(ds.Tables("rptStdStatus")))
            End If
            If (Not (ds.Tables("rptTeacherDemo")) Is Nothing) Then
                MyBase.Tables.Add(New rptTeacherDemoDataTable(ds.Tables("rptTeacherDemo")))
            End If
            If (Not (ds.Tables("rptTeacherSubjects")) Is Nothing) Then
                MyBase.Tables.Add(New rptTeacherSubjectsDataTable(ds.Tables("rptTeacherSubjects")))
            End If
            If (Not (ds.Tables("rptStdTerminalRptDetails")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdTerminalRptDetailsDataTable(ds.Tables("rptStdTerminalRptDetails")))
            End If
            If (Not (ds.Tables("rptStudentRemarks")) Is Nothing) Then
                MyBase.Tables.Add(New rptStudentRemarksDataTable(ds.Tables("rptStudentRemarks")))
            End If
            If (Not (ds.Tables("rptCurrentBalance")) Is Nothing) Then
                MyBase.Tables.Add(New rptCurrentBalanceDataTable(ds.Tables("rptCurrentBalance")))
            End If
            If (Not (ds.Tables("rptBalanceBFwd")) Is Nothing) Then
                MyBase.Tables.Add(New rptBalanceBFwdDataTable(ds.Tables("rptBalanceBFwd")))
            End If
            If (Not (ds.Tables("rptTermPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptTermPaymentsDataTable(ds.Tables("rptTermPayments")))
            End If
            If (Not (ds.Tables("getClassFees")) Is Nothing) Then
                MyBase.Tables.Add(New getClassFeesDataTable(ds.Tables("getClassFees")))
            End If
            If (Not (ds.Tables("getAddFees")) Is Nothing) Then
                MyBase.Tables.Add(New getAddFeesDataTable(ds.Tables("getAddFees")))
            End If
            If (Not (ds.Tables("getStudentScholarship")) Is Nothing) Then
                MyBase.Tables.Add(New getStudentScholarshipDataTable(ds.Tables("getStudentScholarship")))
            End If
            If (Not (ds.Tables("rptAllCombinedPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptAllCombinedPaymentsDataTable(ds.Tables("rptAllCombinedPayments")))
            End If
            If (Not (ds.Tables("rptAllOtherPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptAllOtherPaymentsDataTable(ds.Tables("rptAllOtherPayments")))
            End If
            If (Not (ds.Tables("rptTodayFeesPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptTodayFeesPaymentsDataTable(ds.Tables("rptTodayFeesPayments")))
            End If
            If (Not (ds.Tables("rptTodayOtherPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptTodayOtherPaymentsDataTable(ds.Tables("rptTodayOtherPayments")))
            End If
            If (Not (ds.Tables("rptTodayCombinedPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptTodayCombinedPaymentsDataTable(ds.Tables("rptTodayCombinedPayments")))
            End If
            If (Not (ds.Tables("StudentBillPart")) Is Nothing) Then
                MyBase.Tables.Add(New StudentBillPartDataTable(ds.Tables("StudentBillPart")))
            End If
            If (Not (ds.Tables("rptPermitStudents")) Is Nothing) Then
                MyBase.Tables.Add(New rptPermitStudentsDataTable(ds.Tables("rptPermitStudents")))
            End If
            If (Not (ds.Tables("rptCurrentStudents")) Is Nothing) Then
                MyBase.Tables.Add(New rptCurrentStudentsDataTable(ds.Tables("rptCurrentStudents")))
            End If
            If (Not (ds.Tables("rptGradeRef")) Is Nothing) Then
                MyBase.Tables.Add(New rptGradeRefDataTable(ds.Tables("rptGradeRef")))
            End If
            If (Not (ds.Tables("rptOverAllPos")) Is Nothing) Then
                MyBase.Tables.Add(New rptOverAllPosDataTable(ds.Tables("rptOverAllPos")))
            End If
            If (Not (ds.Tables("rptStdTerminalRpt")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdTerminalRptDataTable(ds.Tables("rptStdTerminalRpt")))
            End If
            If (Not (ds.Tables("rptTodayItemized")) Is Nothing) Then
                MyBase.Tables.Add(New rptTodayItemizedDataTable(ds.Tables("rptTodayItemized")))
            End If
            If (Not (ds.Tables("rptPeriodicItemized")) Is Nothing) Then
                MyBase.Tables.Add(New rptPeriodicItemizedDataTable(ds.Tables("rptPeriodicItemized")))
            End If
            If (Not (ds.Tables("rptBalBfwd")) Is Nothing) Then
                MyBase.Tables.Add(New rptBalBfwdDataTable(ds.Tables("rptBalBfwd")))
            End If
            If (Not (ds.Tables("rptFeesExpense")) Is Nothing) Then
                MyBase.Tables.Add(New rptFeesExpenseDataTable(ds.Tables("rptFeesExpense")))
            End If
            If (Not (ds.Tables("rptExpenses")) Is Nothing) Then
                MyBase.Tables.Add(New rptExpensesDataTable(ds.Tables("rptExpenses")))
            End If
            If (Not (ds.Tables("rptFinSignature")) Is Nothing) Then
                MyBase.Tables.Add(New rptFinSignatureDataTable(ds.Tables("rptFinSignature")))
            End If
            If (Not (ds.Tables("rptAllFeesPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptAllFeesPaymentsDataTable(ds.Tables("rptAllFeesPayments")))
            End If
            If (Not (ds.Tables("rptStdDorm")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdDormDataTable(ds.Tables("rptStdDorm")))
            End If
            If (Not (ds.Tables("rptGuardAddress")) Is Nothing) Then
                MyBase.Tables.Add(New rptGuardAddressDataTable(ds.Tables("rptGuardAddress")))
            End If
            If (Not (ds.Tables("rptClassPerform")) Is Nothing) Then
                MyBase.Tables.Add(New rptClassPerformDataTable(ds.Tables("rptClassPerform")))
            End If
            If (Not (ds.Tables("rptStdTranscript")) Is Nothing) Then
                MyBase.Tables.Add(New rptStdTranscriptDataTable(ds.Tables("rptStdTranscript")))
            End If
            If (Not (ds.Tables("rptStudentInfo")) Is Nothing) Then
                MyBase.Tables.Add(New rptStudentInfoDataTable(ds.Tables("rptStudentInfo")))
            End If
            If (Not (ds.Tables("rptGenExamClassPos")) Is Nothing) Then
                MyBase.Tables.Add(New rptGenExamClassPosDataTable(ds.Tables("rptGenExamClassPos")))
            End If
            If (Not (ds.Tables("rptStudentProgress")) Is Nothing) Then
                MyBase.Tables.Add(New rptStudentProgressDataTable(ds.Tables("rptStudentProgress")))
            End If
            If (Not (ds.Tables("rptIndGenExam")) Is Nothing) Then
                MyBase.Tables.Add(New rptIndGenExamDataTable(ds.Tables("rptIndGenExam")))
            End If
            If (Not (ds.Tables("rptNonTeachStaff")) Is Nothing) Then
                MyBase.Tables.Add(New rptNonTeachStaffDataTable(ds.Tables("rptNonTeachStaff")))
            End If
            If (Not (ds.Tables("rptStatSexAll")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexAllDataTable(ds.Tables("rptStatSexAll")))
            End If
            If (Not (ds.Tables("rptStatSexCities")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexCitiesDataTable(ds.Tables("rptStatSexCities")))
            End If
            If (Not (ds.Tables("rptStatSexClassCategory")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexClassCategoryDataTable(ds.Tables("rptStatSexClassCategory")))
            End If
            If (Not (ds.Tables("rptStatSexClasses")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexClassesDataTable(ds.Tables("rptStatSexClasses")))
            End If
            If (Not (ds.Tables("rptStatSexClassGroups")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexClassGroupsDataTable(ds.Tables("rptStatSexClassGroups")))
            End If
            If (Not (ds.Tables("rptStatSexDenomination")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexDenominationDataTable(ds.Tables("rptStatSexDenomination")))
            End If
            If (Not (ds.Tables("rptStatSexDisability")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexDisabilityDataTable(ds.Tables("rptStatSexDisability")))
            End If
            If (Not (ds.Tables("rptStatSexDormitory")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexDormitoryDataTable(ds.Tables("rptStatSexDormitory")))
            End If
            If (Not (ds.Tables("rptStatSexNationality")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexNationalityDataTable(ds.Tables("rptStatSexNationality")))
            End If
            If (Not (ds.Tables("rptStatSexProgram")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexProgramDataTable(ds.Tables("rptStatSexProgram")))
            End If
            If (Not (ds.Tables("rptStatSexReligion")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexReligionDataTable(ds.Tables("rptStatSexReligion")))
            End If
            If (Not (ds.Tables("rptStatSexResStatus")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexResStatusDataTable(ds.Tables("rptStatSexResStatus")))
            End If
            If (Not (ds.Tables("rptStatSexScholarship")) Is Nothing) Then
                MyBase.Tables.Add(New rptStatSexScholarshipDataTable(ds.Tables("rptStatSexScholarship")))
            End If
            If (Not (ds.Tables("rptTermFundPays")) Is Nothing) Then
                MyBase.Tables.Add(New rptTermFundPaysDataTable(ds.Tables("rptTermFundPays")))
            End If
            If (Not (ds.Tables("rptFundCurrentBalance")) Is Nothing) Then
                MyBase.Tables.Add(New rptFundCurrentBalanceDataTable(ds.Tables("rptFundCurrentBalance")))
            End If
            If (Not (ds.Tables("getFund")) Is Nothing) Then
                MyBase.Tables.Add(New getFundDataTable(ds.Tables("getFund")))
            End If
            If (Not (ds.Tables("rptFundBalBfwd")) Is Nothing) Then
                MyBase.Tables.Add(New rptFundBalBfwdDataTable(ds.Tables("rptFundBalBfwd")))
            End If
            If (Not (ds.Tables("rptFundSign")) Is Nothing) Then
                MyBase.Tables.Add(New rptFundSignDataTable(ds.Tables("rptFundSign")))
            End If
            If (Not (ds.Tables("rptTodayFundPayments")) Is Nothing) Then
                MyBase.Tables.Add(New rptTodayFundPaymentsDataTable(ds.Tables("rptTodayFundPayments")))
            End If
            If (Not (ds.Tables("rptGenericBill")) Is Nothing) Then
                MyBase.Tables.Add(New rptGenericBillDataTable(ds.Tables("rptGenericBill")))
            End If
            If (Not (ds.Tables("rptReceipt")) Is Nothing) Then
                MyBase.Tables.Add(New rptReceiptDataTable(ds.Tables("rptReceipt")))
            End If
            If (Not (ds.Tables("TerminalrptSign")) Is Nothing) Then
                MyBase.Tables.Add(New TerminalrptSignDataTable(ds.Tables("TerminalrptSign")))
            End If
            If (Not (ds.Tables("rptPermits")) Is Nothing) Then
                MyBase.Tables.Add(New rptPermitsDataTable(ds.Tables("rptPermits")))
            End If
            If (Not (ds.Tables("rptItemizedData")) Is Nothing) Then
                MyBase.Tables.Add(New rptItemizedDataDataTable(ds.Tables("rptItemizedData")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptSchoolInfo() As rptSchoolInfoDataTable
        Get
            Return Me.tablerptSchoolInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptBibsByCollection() As rptBibsByCollectionDataTable
        Get
            Return Me.tablerptBibsByCollection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptBibsByStatus() As rptBibsByStatusDataTable
        Get
            Return Me.tablerptBibsByStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCopies() As rptCopiesDataTable
        Get
            Return Me.tablerptCopies
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptOverdueBibs() As rptOverdueBibsDataTable
        Get
            Return Me.tablerptOverdueBibs
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStudentDemo() As rptStudentDemoDataTable
        Get
            Return Me.tablerptStudentDemo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptAdmissionList() As rptAdmissionListDataTable
        Get
            Return Me.tablerptAdmissionList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptClassList() As rptClassListDataTable
        Get
            Return Me.tablerptClassList
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptClassTeacher() As rptClassTeacherDataTable
        Get
            Return Me.tablerptClassTeacher
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdAssessment() As rptStdAssessmentDataTable
        Get
            Return Me.tablerptStdAssessment
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdDenomination() As rptStdDenominationDataTable
        Get
            Return Me.tablerptStdDenomination
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdHouse() As rptStdHouseDataTable
        Get
            Return Me.tablerptStdHouse
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdLevel() As rptStdLevelDataTable
        Get
            Return Me.tablerptStdLevel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdPrograms() As rptStdProgramsDataTable
        Get
            Return Me.tablerptStdPrograms
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdScholarship() As rptStdScholarshipDataTable
        Get
            Return Me.tablerptStdScholarship
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdStatus() As rptStdStatusDataTable
        Get
            Return Me.tablerptStdStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTeacherDemo() As rptTeacherDemoDataTable
        Get
            Return Me.tablerptTeacherDemo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTeacherSubjects() As rptTeacherSubjectsDataTable
        Get
            Return Me.tablerptTeacherSubjects
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdTerminalRptDetails() As rptStdTerminalRptDetailsDataTable
        Get
            Return Me.tablerptStdTerminalRptDetails
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStudentRemarks() As rptStudentRemarksDataTable
        Get
            Return Me.tablerptStudentRemarks
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCurrentBalance() As rptCurrentBalanceDataTable
        Get
            Return Me.tablerptCurrentBalance
        End Get
    End Property
    
End Class

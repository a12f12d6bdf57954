Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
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

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptBalanceBFwd() As rptBalanceBFwdDataTable
        Get
            Return Me.tablerptBalanceBFwd
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTermPayments() As rptTermPaymentsDataTable
        Get
            Return Me.tablerptTermPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property getClassFees() As getClassFeesDataTable
        Get
            Return Me.tablegetClassFees
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property getAddFees() As getAddFeesDataTable
        Get
            Return Me.tablegetAddFees
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property getStudentScholarship() As getStudentScholarshipDataTable
        Get
            Return Me.tablegetStudentScholarship
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptAllCombinedPayments() As rptAllCombinedPaymentsDataTable
        Get
            Return Me.tablerptAllCombinedPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptAllOtherPayments() As rptAllOtherPaymentsDataTable
        Get
            Return Me.tablerptAllOtherPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTodayFeesPayments() As rptTodayFeesPaymentsDataTable
        Get
            Return Me.tablerptTodayFeesPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTodayOtherPayments() As rptTodayOtherPaymentsDataTable
        Get
            Return Me.tablerptTodayOtherPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTodayCombinedPayments() As rptTodayCombinedPaymentsDataTable
        Get
            Return Me.tablerptTodayCombinedPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StudentBillPart() As StudentBillPartDataTable
        Get
            Return Me.tableStudentBillPart
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPermitStudents() As rptPermitStudentsDataTable
        Get
            Return Me.tablerptPermitStudents
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptCurrentStudents() As rptCurrentStudentsDataTable
        Get
            Return Me.tablerptCurrentStudents
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptGradeRef() As rptGradeRefDataTable
        Get
            Return Me.tablerptGradeRef
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptOverAllPos() As rptOverAllPosDataTable
        Get
            Return Me.tablerptOverAllPos
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdTerminalRpt() As rptStdTerminalRptDataTable
        Get
            Return Me.tablerptStdTerminalRpt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTodayItemized() As rptTodayItemizedDataTable
        Get
            Return Me.tablerptTodayItemized
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPeriodicItemized() As rptPeriodicItemizedDataTable
        Get
            Return Me.tablerptPeriodicItemized
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptBalBfwd() As rptBalBfwdDataTable
        Get
            Return Me.tablerptBalBfwd
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptFeesExpense() As rptFeesExpenseDataTable
        Get
            Return Me.tablerptFeesExpense
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptExpenses() As rptExpensesDataTable
        Get
            Return Me.tablerptExpenses
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptFinSignature() As rptFinSignatureDataTable
        Get
            Return Me.tablerptFinSignature
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptAllFeesPayments() As rptAllFeesPaymentsDataTable
        Get
            Return Me.tablerptAllFeesPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdDorm() As rptStdDormDataTable
        Get
            Return Me.tablerptStdDorm
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptGuardAddress() As rptGuardAddressDataTable
        Get
            Return Me.tablerptGuardAddress
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptClassPerform() As rptClassPerformDataTable
        Get
            Return Me.tablerptClassPerform
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStdTranscript() As rptStdTranscriptDataTable
        Get
            Return Me.tablerptStdTranscript
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStudentInfo() As rptStudentInfoDataTable
        Get
            Return Me.tablerptStudentInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptGenExamClassPos() As rptGenExamClassPosDataTable
        Get
            Return Me.tablerptGenExamClassPos
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStudentProgress() As rptStudentProgressDataTable
        Get
            Return Me.tablerptStudentProgress
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptIndGenExam() As rptIndGenExamDataTable
        Get
            Return Me.tablerptIndGenExam
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptNonTeachStaff() As rptNonTeachStaffDataTable
        Get
            Return Me.tablerptNonTeachStaff
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexAll() As rptStatSexAllDataTable
        Get
            Return Me.tablerptStatSexAll
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexCities() As rptStatSexCitiesDataTable
        Get
            Return Me.tablerptStatSexCities
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexClassCategory() As rptStatSexClassCategoryDataTable
        Get
            Return Me.tablerptStatSexClassCategory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexClasses() As rptStatSexClassesDataTable
        Get
            Return Me.tablerptStatSexClasses
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexClassGroups() As rptStatSexClassGroupsDataTable
        Get
            Return Me.tablerptStatSexClassGroups
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexDenomination() As rptStatSexDenominationDataTable
        Get
            Return Me.tablerptStatSexDenomination
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexDisability() As rptStatSexDisabilityDataTable
        Get
            Return Me.tablerptStatSexDisability
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexDormitory() As rptStatSexDormitoryDataTable
        Get
            Return Me.tablerptStatSexDormitory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexNationality() As rptStatSexNationalityDataTable
        Get
            Return Me.tablerptStatSexNationality
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexProgram() As rptStatSexProgramDataTable
        Get
            Return Me.tablerptStatSexProgram
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexReligion() As rptStatSexReligionDataTable
        Get
            Return Me.tablerptStatSexReligion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexResStatus() As rptStatSexResStatusDataTable
        Get
            Return Me.tablerptStatSexResStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptStatSexScholarship() As rptStatSexScholarshipDataTable
        Get
            Return Me.tablerptStatSexScholarship
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTermFundPays() As rptTermFundPaysDataTable
        Get
            Return Me.tablerptTermFundPays
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptFundCurrentBalance() As rptFundCurrentBalanceDataTable
        Get
            Return Me.tablerptFundCurrentBalance
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property getFund() As getFundDataTable
        Get
            Return Me.tablegetFund
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptFundBalBfwd() As rptFundBalBfwdDataTable
        Get
            Return Me.tablerptFundBalBfwd
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptFundSign() As rptFundSignDataTable
        Get
            Return Me.tablerptFundSign
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptTodayFundPayments() As rptTodayFundPaymentsDataTable
        Get
            Return Me.tablerptTodayFundPayments
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptGenericBill() As rptGenericBillDataTable
        Get
            Return Me.tablerptGenericBill
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptReceipt() As rptReceiptDataTable
        Get
            Return Me.tablerptReceipt
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TerminalrptSign() As TerminalrptSignDataTable
        Get
            Return Me.tableTerminalrptSign
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptPermits() As rptPermitsDataTable
        Get
            Return Me.tablerptPermits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property rptItemizedData() As rptItemizedDataDataTable
        Get
            Return Me.tablerptItemizedData
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As Reports = CType(MyBase.Clone,Reports)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
End Class

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class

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

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
#Region "Serializer Helpers"
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdAssessment() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdDenomination() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdHouse() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdLevel() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdPrograms() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdScholarship() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdStatus() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTeacherDemo() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTeacherSubjects() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdTerminalRptDetails() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStudentRemarks() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCurrentBalance() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptBalanceBFwd() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTermPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializegetClassFees() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializegetAddFees() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializegetStudentScholarship() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptAllCombinedPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptAllOtherPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTodayFeesPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTodayOtherPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTodayCombinedPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeStudentBillPart() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPermitStudents() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptCurrentStudents() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptGradeRef() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptOverAllPos() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdTerminalRpt() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTodayItemized() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPeriodicItemized() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptBalBfwd() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptFeesExpense() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptExpenses() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptFinSignature() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptAllFeesPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdDorm() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptGuardAddress() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptClassPerform() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStdTranscript() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStudentInfo() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptGenExamClassPos() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStudentProgress() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptIndGenExam() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptNonTeachStaff() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexAll() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexCities() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexClassCategory() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexClasses() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexClassGroups() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexDenomination() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexDisability() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexDormitory() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexNationality() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexProgram() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexReligion() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexResStatus() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptStatSexScholarship() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTermFundPays() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptFundCurrentBalance() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializegetFund() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptFundBalBfwd() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptFundSign() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptTodayFundPayments() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptGenericBill() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptReceipt() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTerminalrptSign() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptPermits() As Boolean
        Return False
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializerptItemizedData() As Boolean
        Return False
    End Function
#End Region
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As Reports = New Reports()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
End Class

Option Strict Off
Option Explicit On

Namespace ReportsTableAdapters
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")>  _
    Public Class rptSchoolInfoTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "rptSchoolInfo"
            tableMapping.ColumnMappings.Add("Name", "Name")
            tableMapping.ColumnMappings.Add("HeadTeacher", "HeadTeacher")
            tableMapping.ColumnMappings.Add("Address", "Address")
            tableMapping.ColumnMappings.Add("Email", "Email")
            tableMapping.ColumnMappings.Add("PhoneNo", "PhoneNo")
            tableMapping.ColumnMappings.Add("Place", "Place")
            tableMapping.ColumnMappings.Add("Initials", "Initials")
            tableMapping.ColumnMappings.Add("Logo", "Logo")
            tableMapping.ColumnMappings.Add("Country", "Country")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.System.Configuration.ConfigurationManager.ConnectionStrings("VelveRiaConn").ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "velveria.rptSchoolInfo"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.StoredProcedure
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RETURN_VALUE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SchoolID", Global.System.Data.SqlDbType.VarChar, 10, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Reports.rptSchoolInfoDataTable, ByVal SchoolID As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (SchoolID Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(SchoolID,String)
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal SchoolID As String) As Reports.rptSchoolInfoDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (SchoolID Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(SchoolID,String)
            End If
            Dim dataTable As Reports.rptSchoolInfoDataTable = New Reports.rptSchoolInfoDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub StudentBillPartRowChangeEventHandler(ByVal sender As Object, ByVal e As StudentBillPartRowChangeEvent)
    
    Public Delegate Sub TerminalrptSignRowChangeEventHandler(ByVal sender As Object, ByVal e As TerminalrptSignRowChangeEvent)
    
    Public Delegate Sub getAddFeesRowChangeEventHandler(ByVal sender As Object, ByVal e As getAddFeesRowChangeEvent)
    
    Public Delegate Sub getClassFeesRowChangeEventHandler(ByVal sender As Object, ByVal e As getClassFeesRowChangeEvent)
    
    Public Delegate Sub getFundRowChangeEventHandler(ByVal sender As Object, ByVal e As getFundRowChangeEvent)
    
    Public Delegate Sub getStudentScholarshipRowChangeEventHandler(ByVal sender As Object, ByVal e As getStudentScholarshipRowChangeEvent)
    
    Public Delegate Sub rptAdmissionListRowChangeEventHandler(ByVal sender As Object, ByVal e As rptAdmissionListRowChangeEvent)
    
    Public Delegate Sub rptAllCombinedPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptAllCombinedPaymentsRowChangeEvent)
    
    Public Delegate Sub rptAllFeesPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptAllFeesPaymentsRowChangeEvent)
    
    Public Delegate Sub rptAllOtherPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptAllOtherPaymentsRowChangeEvent)
    
    Public Delegate Sub rptBalBfwdRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBalBfwdRowChangeEvent)
    
    Public Delegate Sub rptBalanceBFwdRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBalanceBFwdRowChangeEvent)
    
    Public Delegate Sub rptBibsByCollectionRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBibsByCollectionRowChangeEvent)
    
    Public Delegate Sub rptBibsByStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As rptBibsByStatusRowChangeEvent)
    
    Public Delegate Sub rptClassListRowChangeEventHandler(ByVal sender As Object, ByVal e As rptClassListRowChangeEvent)
    
    Public Delegate Sub rptClassPerformRowChangeEventHandler(ByVal sender As Object, ByVal e As rptClassPerformRowChangeEvent)
    
    Public Delegate Sub rptClassTeacherRowChangeEventHandler(ByVal sender As Object, ByVal e As rptClassTeacherRowChangeEvent)
    
    Public Delegate Sub rptCopiesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCopiesRowChangeEvent)
    
    Public Delegate Sub rptCurrentBalanceRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCurrentBalanceRowChangeEvent)
    
    Public Delegate Sub rptCurrentStudentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptCurrentStudentsRowChangeEvent)
    
    Public Delegate Sub rptExpensesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptExpensesRowChangeEvent)
    
    Public Delegate Sub rptFeesExpenseRowChangeEventHandler(ByVal sender As Object, ByVal e As rptFeesExpenseRowChangeEvent)
    
    Public Delegate Sub rptFinSignatureRowChangeEventHandler(ByVal sender As Object, ByVal e As rptFinSignatureRowChangeEvent)
    
    Public Delegate Sub rptFundBalBfwdRowChangeEventHandler(ByVal sender As Object, ByVal e As rptFundBalBfwdRowChangeEvent)
    
    Public Delegate Sub rptFundCurrentBalanceRowChangeEventHandler(ByVal sender As Object, ByVal e As rptFundCurrentBalanceRowChangeEvent)
    
    Public Delegate Sub rptFundSignRowChangeEventHandler(ByVal sender As Object, ByVal e As rptFundSignRowChangeEvent)
    
    Public Delegate Sub rptGenExamClassPosRowChangeEventHandler(ByVal sender As Object, ByVal e As rptGenExamClassPosRowChangeEvent)
    
    Public Delegate Sub rptGenericBillRowChangeEventHandler(ByVal sender As Object, ByVal e As rptGenericBillRowChangeEvent)
    
    Public Delegate Sub rptGradeRefRowChangeEventHandler(ByVal sender As Object, ByVal e As rptGradeRefRowChangeEvent)
    
    Public Delegate Sub rptGuardAddressRowChangeEventHandler(ByVal sender As Object, ByVal e As rptGuardAddressRowChangeEvent)
    
    Public Delegate Sub rptIndGenExamRowChangeEventHandler(ByVal sender As Object, ByVal e As rptIndGenExamRowChangeEvent)
    
    Public Delegate Sub rptItemizedDataRowChangeEventHandler(ByVal sender As Object, ByVal e As rptItemizedDataRowChangeEvent)
    
    Public Delegate Sub rptNonTeachStaffRowChangeEventHandler(ByVal sender As Object, ByVal e As rptNonTeachStaffRowChangeEvent)
    
    Public Delegate Sub rptOverAllPosRowChangeEventHandler(ByVal sender As Object, ByVal e As rptOverAllPosRowChangeEvent)
    
    Public Delegate Sub rptOverdueBibsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptOverdueBibsRowChangeEvent)
    
    Public Delegate Sub rptPeriodicItemizedRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPeriodicItemizedRowChangeEvent)
    
    Public Delegate Sub rptPermitStudentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPermitStudentsRowChangeEvent)
    
    Public Delegate Sub rptPermitsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptPermitsRowChangeEvent)
    
    Public Delegate Sub rptReceiptRowChangeEventHandler(ByVal sender As Object, ByVal e As rptReceiptRowChangeEvent)
    
    Public Delegate Sub rptSchoolInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As rptSchoolInfoRowChangeEvent)
    
    Public Delegate Sub rptStatSexAllRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexAllRowChangeEvent)
    
    Public Delegate Sub rptStatSexCitiesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexCitiesRowChangeEvent)
    
    Public Delegate Sub rptStatSexClassCategoryRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexClassCategoryRowChangeEvent)
    
    Public Delegate Sub rptStatSexClassGroupsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexClassGroupsRowChangeEvent)
    
    Public Delegate Sub rptStatSexClassesRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexClassesRowChangeEvent)
    
    Public Delegate Sub rptStatSexDenominationRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexDenominationRowChangeEvent)
    
    Public Delegate Sub rptStatSexDisabilityRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexDisabilityRowChangeEvent)
    
    Public Delegate Sub rptStatSexDormitoryRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexDormitoryRowChangeEvent)
    
    Public Delegate Sub rptStatSexNationalityRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexNationalityRowChangeEvent)
    
    Public Delegate Sub rptStatSexProgramRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexProgramRowChangeEvent)
    
    Public Delegate Sub rptStatSexReligionRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexReligionRowChangeEvent)
    
    Public Delegate Sub rptStatSexResStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexResStatusRowChangeEvent)
    
    Public Delegate Sub rptStatSexScholarshipRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStatSexScholarshipRowChangeEvent)
    
    Public Delegate Sub rptStdAssessmentRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdAssessmentRowChangeEvent)
    
    Public Delegate Sub rptStdDenominationRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdDenominationRowChangeEvent)
    
    Public Delegate Sub rptStdDormRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdDormRowChangeEvent)
    
    Public Delegate Sub rptStdHouseRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdHouseRowChangeEvent)
    
    Public Delegate Sub rptStdLevelRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdLevelRowChangeEvent)
    
    Public Delegate Sub rptStdProgramsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdProgramsRowChangeEvent)
    
    Public Delegate Sub rptStdScholarshipRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdScholarshipRowChangeEvent)
    
    Public Delegate Sub rptStdStatusRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdStatusRowChangeEvent)
    
    Public Delegate Sub rptStdTerminalRptDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdTerminalRptDetailsRowChangeEvent)
    
    Public Delegate Sub rptStdTerminalRptRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdTerminalRptRowChangeEvent)
    
    Public Delegate Sub rptStdTranscriptRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStdTranscriptRowChangeEvent)
    
    Public Delegate Sub rptStudentDemoRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStudentDemoRowChangeEvent)
    
    Public Delegate Sub rptStudentInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStudentInfoRowChangeEvent)
    
    Public Delegate Sub rptStudentProgressRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStudentProgressRowChangeEvent)
    
    Public Delegate Sub rptStudentRemarksRowChangeEventHandler(ByVal sender As Object, ByVal e As rptStudentRemarksRowChangeEvent)
    
    Public Delegate Sub rptTeacherDemoRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTeacherDemoRowChangeEvent)
    
    Public Delegate Sub rptTeacherSubjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTeacherSubjectsRowChangeEvent)
    
    Public Delegate Sub rptTermFundPaysRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTermFundPaysRowChangeEvent)
    
    Public Delegate Sub rptTermPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTermPaymentsRowChangeEvent)
    
    Public Delegate Sub rptTodayCombinedPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTodayCombinedPaymentsRowChangeEvent)
    
    Public Delegate Sub rptTodayFeesPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTodayFeesPaymentsRowChangeEvent)
    
    Public Delegate Sub rptTodayFundPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTodayFundPaymentsRowChangeEvent)
    
    Public Delegate Sub rptTodayItemizedRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTodayItemizedRowChangeEvent)
    
    Public Delegate Sub rptTodayOtherPaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As rptTodayOtherPaymentsRowChangeEvent)
    
    Partial Public Class rptStatSexReligionRowChangeEvent
        Inherits Global.System.EventArgs
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptStatSexReligionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptStatSexResStatusRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptStatSexResStatusRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptStatSexResStatusRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptStatSexResStatusRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptStatSexScholarshipRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptStatSexScholarshipRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptStatSexScholarshipRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptStatSexScholarshipRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptTermFundPaysRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptTermFundPaysRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptTermFundPaysRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptTermFundPaysRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptFundCurrentBalanceRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptFundCurrentBalanceRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptFundCurrentBalanceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptFundCurrentBalanceRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class getFundRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As getFundRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As getFundRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As getFundRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptFundBalBfwdRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptFundBalBfwdRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptFundBalBfwdRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptFundBalBfwdRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptFundSignRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptFundSignRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptFundSignRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptFundSignRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptTodayFundPaymentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptTodayFundPaymentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptTodayFundPaymentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptTodayFundPaymentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptGenericBillRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptGenericBillRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptGenericBillRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptGenericBillRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptReceiptRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptReceiptRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptReceiptRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptReceiptRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TerminalrptSignRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TerminalrptSignRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As TerminalrptSignRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As TerminalrptSignRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptPermitsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptPermitsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptPermitsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptPermitsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptItemizedDataRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As rptItemizedDataRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As rptItemizedDataRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As rptItemizedDataRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class

Option Strict Off
Option Explicit On

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptClassPerformRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassPosition() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassPerform.ClassPositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassPosition' in table 'rptClassPerform' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassPerform.ClassPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptClassPerform.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptClassPerform.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNameNull() As Boolean
            Return Me.IsNull(Me.tablerptClassPerform.SubjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNameNull()
            Me(Me.tablerptClassPerform.SubjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptClassPerform.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptClassPerform.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassPositionNull() As Boolean
            Return Me.IsNull(Me.tablerptClassPerform.ClassPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassPositionNull()
            Me(Me.tablerptClassPerform.ClassPositionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStdTranscriptRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdTranscript As rptStdTranscriptDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdTranscript = CType(Me.Table,rptStdTranscriptDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdTranscript.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTranscript.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTranscript.SubjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubjectName' in table 'rptStdTranscript' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTranscript.SubjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalMarks() As Double
            Get
                Return CType(Me(Me.tablerptStdTranscript.TotalMarksColumn),Double)
            End Get
            Set
                Me(Me.tablerptStdTranscript.TotalMarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade() As String
            Get
                Return CType(Me(Me.tablerptStdTranscript.GradeColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTranscript.GradeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTranscript.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'rptStdTranscript' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTranscript.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdTranscript.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTranscript.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdTranscript.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTranscript.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Form() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTranscript.FormColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Form' in table 'rptStdTranscript' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTranscript.FormColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTranscript.SubjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNameNull()
            Me(Me.tablerptStdTranscript.SubjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTranscript.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tablerptStdTranscript.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTranscript.FormColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormNull()
            Me(Me.tablerptStdTranscript.FormColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStudentInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStudentInfo As rptStudentInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStudentInfo = CType(Me.Table,rptStudentInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentInfo.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptStudentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentInfo.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentInfo.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStudentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentInfo.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStudentInfo.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentInfo.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BirthDate() As Date
            Get
                Return CType(Me(Me.tablerptStudentInfo.BirthDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptStudentInfo.BirthDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdmitedOn() As Date
            Get
                Return CType(Me(Me.tablerptStudentInfo.AdmitedOnColumn),Date)
            End Get
            Set
                Me(Me.tablerptStudentInfo.AdmitedOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POB() As String
            Get
                Return CType(Me(Me.tablerptStudentInfo.POBColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentInfo.POBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nationality() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentInfo.NationalityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nationality' in table 'rptStudentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentInfo.NationalityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStudentInfo.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentInfo.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Passport() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentInfo.PassportColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Passport' in table 'rptStudentInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentInfo.PassportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentInfo.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptStudentInfo.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentInfo.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStudentInfo.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationalityNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentInfo.NationalityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationalityNull()
            Me(Me.tablerptStudentInfo.NationalityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPassportNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentInfo.PassportColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPassportNull()
            Me(Me.tablerptStudentInfo.PassportColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptGenExamClassPosRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptGenExamClassPos As rptGenExamClassPosDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptGenExamClassPos = CType(Me.Table,rptGenExamClassPosDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGenExamClassPos.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptGenExamClassPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGenExamClassPos.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptGenExamClassPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Marks() As Double
            Get
                Return CType(Me(Me.tablerptGenExamClassPos.MarksColumn),Double)
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.MarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassPosition() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGenExamClassPos.ClassPositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassPosition' in table 'rptGenExamClassPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.ClassPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptGenExamClassPos.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptGenExamClassPos.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptGenExamClassPos.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExamName() As String
            Get
                Return CType(Me(Me.tablerptGenExamClassPos.ExamNameColumn),String)
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.ExamNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarkedOver() As Double
            Get
                Return CType(Me(Me.tablerptGenExamClassPos.MarkedOverColumn),Double)
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.MarkedOverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGenExamClassPos.ReportTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportTitle' in table 'rptGenExamClassPos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGenExamClassPos.ReportTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptGenExamClassPos.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptGenExamClassPos.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptGenExamClassPos.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptGenExamClassPos.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassPositionNull() As Boolean
            Return Me.IsNull(Me.tablerptGenExamClassPos.ClassPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassPositionNull()
            Me(Me.tablerptGenExamClassPos.ClassPositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportTitleNull() As Boolean
            Return Me.IsNull(Me.tablerptGenExamClassPos.ReportTitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportTitleNull()
            Me(Me.tablerptGenExamClassPos.ReportTitleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStudentProgressRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStudentProgress As rptStudentProgressDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStudentProgress = CType(Me.Table,rptStudentProgressDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStudentProgress.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentProgress.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentProgress.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStudentProgress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentProgress.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStudentProgress.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentProgress.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStudentProgress.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentProgress.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Marks() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentProgress.MarksColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Marks' in table 'rptStudentProgress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentProgress.MarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStudentProgress.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentProgress.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentProgress.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStudentProgress.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarksNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentProgress.MarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarksNull()
            Me(Me.tablerptStudentProgress.MarksColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptIndGenExamRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptIndGenExam As rptIndGenExamDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptIndGenExam = CType(Me.Table,rptIndGenExamDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptIndGenExam.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptIndGenExam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptIndGenExam.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptIndGenExam.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptIndGenExam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptIndGenExam.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Marks() As Double
            Get
                Return CType(Me(Me.tablerptIndGenExam.MarksColumn),Double)
            End Get
            Set
                Me(Me.tablerptIndGenExam.MarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LevelPosition() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptIndGenExam.LevelPositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LevelPosition' in table 'rptIndGenExam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptIndGenExam.LevelPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptIndGenExam.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptIndGenExam.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptIndGenExam.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptIndGenExam.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptIndGenExam.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptIndGenExam.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExamName() As String
            Get
                Return CType(Me(Me.tablerptIndGenExam.ExamNameColumn),String)
            End Get
            Set
                Me(Me.tablerptIndGenExam.ExamNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MarkedOver() As Double
            Get
                Return CType(Me(Me.tablerptIndGenExam.MarkedOverColumn),Double)
            End Get
            Set
                Me(Me.tablerptIndGenExam.MarkedOverColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportTitle() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptIndGenExam.ReportTitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportTitle' in table 'rptIndGenExam' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptIndGenExam.ReportTitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptIndGenExam.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptIndGenExam.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptIndGenExam.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptIndGenExam.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLevelPositionNull() As Boolean
            Return Me.IsNull(Me.tablerptIndGenExam.LevelPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLevelPositionNull()
            Me(Me.tablerptIndGenExam.LevelPositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportTitleNull() As Boolean
            Return Me.IsNull(Me.tablerptIndGenExam.ReportTitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportTitleNull()
            Me(Me.tablerptIndGenExam.ReportTitleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptNonTeachStaffRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptNonTeachStaff As rptNonTeachStaffDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptNonTeachStaff = CType(Me.Table,rptNonTeachStaffDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherID() As String
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.TeacherIDColumn),String)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.TeacherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptNonTeachStaff.TeacherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptNonTeachStaff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.TeacherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HireDate() As Date
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.HireDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.HireDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Phone() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptNonTeachStaff.PhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'rptNonTeachStaff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.PhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptNonTeachStaff.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'rptNonTeachStaff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.StatusColumn),String)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Position() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptNonTeachStaff.PositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Position' in table 'rptNonTeachStaff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.PositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Residence() As String
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.ResidenceColumn),String)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.ResidenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Religion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptNonTeachStaff.ReligionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Religion' in table 'rptNonTeachStaff' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.ReligionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaritalStatus() As String
            Get
                Return CType(Me(Me.tablerptNonTeachStaff.MaritalStatusColumn),String)
            End Get
            Set
                Me(Me.tablerptNonTeachStaff.MaritalStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherNameNull() As Boolean
            Return Me.IsNull(Me.tablerptNonTeachStaff.TeacherNameColumn)
        End Function
        
    End Class
    
End Class

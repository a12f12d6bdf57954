Option Strict Off
Option Explicit On

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptStdTerminalRptDetailsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScoreType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRptDetails.ScoreTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScoreType' in table 'rptStdTerminalRptDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.ScoreTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRptDetails.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRptDetails.SubjectIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.SubjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRptDetails.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScoreTotal() As Double
            Get
                Return CType(Me(Me.tablerptStdTerminalRptDetails.ScoreTotalColumn),Double)
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.ScoreTotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRptDetails.SubjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubjectName' in table 'rptStdTerminalRptDetails' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.SubjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCat() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRptDetails.SubCatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCat' in table 'rptStdTerminalRptDetails' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRptDetails.SubCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScoreTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRptDetails.ScoreTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScoreTypeNull()
            Me(Me.tablerptStdTerminalRptDetails.ScoreTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRptDetails.SubjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNameNull()
            Me(Me.tablerptStdTerminalRptDetails.SubjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubCatNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRptDetails.SubCatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubCatNull()
            Me(Me.tablerptStdTerminalRptDetails.SubCatColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStudentRemarksRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStudentRemarks As rptStudentRemarksDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStudentRemarks = CType(Me.Table,rptStudentRemarksDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RemarkID() As String
            Get
                Return CType(Me(Me.tablerptStudentRemarks.RemarkIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentRemarks.RemarkIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RemarkName() As String
            Get
                Return CType(Me(Me.tablerptStudentRemarks.RemarkNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentRemarks.RemarkNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remark() As String
            Get
                Return CType(Me(Me.tablerptStudentRemarks.RemarkColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentRemarks.RemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StdRemark() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentRemarks.StdRemarkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StdRemark' in table 'rptStudentRemarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentRemarks.StdRemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AccRemark() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentRemarks.AccRemarkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AccRemark' in table 'rptStudentRemarks' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentRemarks.AccRemarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStdRemarkNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentRemarks.StdRemarkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStdRemarkNull()
            Me(Me.tablerptStudentRemarks.StdRemarkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAccRemarkNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentRemarks.AccRemarkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAccRemarkNull()
            Me(Me.tablerptStudentRemarks.AccRemarkColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptCurrentBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptCurrentBalance As rptCurrentBalanceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptCurrentBalance = CType(Me.Table,rptCurrentBalanceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptCurrentBalance.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptCurrentBalance.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptCurrentBalance.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptCurrentBalance.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptCurrentBalance.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptCurrentBalance.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptCurrentBalance.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptCurrentBalance.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptCurrentBalance.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptCurrentBalance.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BalBF() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.BalBFColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalBF' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.BalBFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADDFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.ADDFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDFees' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.ADDFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.TermFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermFees' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.TermFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScholarshipAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.ScholarshipAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScholarshipAmount' in table 'rptCurrentBalance' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.ScholarshipAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalPmmts() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.TotalPmmtsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPmmts' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.TotalPmmtsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermFeesLessSch() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.TermFeesLessSchColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermFeesLessSch' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.TermFeesLessSchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalTermFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.TotalTermFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTermFees' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.TotalTermFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.CurrentBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentBalance' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.CurrentBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptCurrentBalance.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCurrentBalance.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptCurrentBalance.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptCurrentBalance.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptCurrentBalance.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBalBFNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.BalBFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBalBFNull()
            Me(Me.tablerptCurrentBalance.BalBFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsADDFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.ADDFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetADDFeesNull()
            Me(Me.tablerptCurrentBalance.ADDFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.TermFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermFeesNull()
            Me(Me.tablerptCurrentBalance.TermFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScholarshipAmountNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.ScholarshipAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScholarshipAmountNull()
            Me(Me.tablerptCurrentBalance.ScholarshipAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalPmmtsNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.TotalPmmtsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalPmmtsNull()
            Me(Me.tablerptCurrentBalance.TotalPmmtsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermFeesLessSchNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.TermFeesLessSchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermFeesLessSchNull()
            Me(Me.tablerptCurrentBalance.TermFeesLessSchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalTermFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.TotalTermFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalTermFeesNull()
            Me(Me.tablerptCurrentBalance.TotalTermFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.CurrentBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentBalanceNull()
            Me(Me.tablerptCurrentBalance.CurrentBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentBalance.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptCurrentBalance.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptBalanceBFwdRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptBalanceBFwd As rptBalanceBFwdDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptBalanceBFwd = CType(Me.Table,rptBalanceBFwdDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Credit() As Boolean
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.CreditColumn),Boolean)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.CreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptBalanceBFwd.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptBalanceBFwd' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptBalanceBFwd.ClassIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassID' in table 'rptBalanceBFwd' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptBalanceBFwd.TermIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermID' in table 'rptBalanceBFwd' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptBalanceBFwd.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptBalanceBFwd.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptBalanceBFwd.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptBalanceBFwd.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassIDNull() As Boolean
            Return Me.IsNull(Me.tablerptBalanceBFwd.ClassIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassIDNull()
            Me(Me.tablerptBalanceBFwd.ClassIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermIDNull() As Boolean
            Return Me.IsNull(Me.tablerptBalanceBFwd.TermIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermIDNull()
            Me(Me.tablerptBalanceBFwd.TermIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptTermPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTermPayments As rptTermPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTermPayments = CType(Me.Table,rptTermPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentID() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.PaymentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.PaymentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptTermPayments.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptTermPayments.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payee() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.PayeeColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.PayeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentAs() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.PaymentAsColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.PaymentAsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentType() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.PaymentTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.PaymentTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Credit() As Boolean
            Get
                Return CType(Me(Me.tablerptTermPayments.CreditColumn),Boolean)
            End Get
            Set
                Me(Me.tablerptTermPayments.CreditColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Return CType(Me(Me.tablerptTermPayments.PaymentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptTermPayments.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashierID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.CashierIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CashierID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.CashierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID1() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.StudentID1Column),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.StudentID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID1() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.SchoolID1Column),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.SchoolID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Surname() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.SurnameColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.SurnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstName() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.FirstNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.FirstNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OtherName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.OtherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OtherName' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.OtherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOB() As Date
            Get
                Return CType(Me(Me.tablerptTermPayments.DOBColumn),Date)
            End Get
            Set
                Me(Me.tablerptTermPayments.DOBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POB() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.POBColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.POBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.PostAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PostAddress' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.PostAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.PhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneNo' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.PhoneNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PassportNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.PassportNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PassportNo' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.PassportNoColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

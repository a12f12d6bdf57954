Option Strict Off
Option Explicit On

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptStdTerminalRptRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdTerminalRpt As rptStdTerminalRptDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.SubjectIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.SubjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalMarks() As Double
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.TotalMarksColumn),Double)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.TotalMarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.GradeColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.GradeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassPosition() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.ClassPositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassPosition' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.ClassPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LevelPosition() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.LevelPositionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LevelPosition' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.LevelPositionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remarks() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.RemarksColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remarks' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.RemarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.SubjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubjectName' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.SubjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.TeacherIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherID' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.TeacherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.TeacherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.TeacherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdTerminalRpt.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Roll() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.RollColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Roll' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.RollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherInitials() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.TeacherInitialsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherInitials' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.TeacherInitialsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BeginDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.BeginDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BeginDate' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.BeginDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Attendance() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.AttendanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Attendance' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.AttendanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property levelroll() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.levelrollColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'levelroll' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.levelrollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCat() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.SubCatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCat' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.SubCatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stdPic() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptStdTerminalRpt.stdPicColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stdPic' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdTerminalRpt.stdPicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassPosNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.ClassPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassPosNull()
            Me(Me.tablerptStdTerminalRpt.ClassPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLevelPosNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.LevelPosColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLevelPosNull()
            Me(Me.tablerptStdTerminalRpt.LevelPosColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptStdTerminalRpt.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdTerminalRpt.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassPositionNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.ClassPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassPositionNull()
            Me(Me.tablerptStdTerminalRpt.ClassPositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLevelPositionNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.LevelPositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLevelPositionNull()
            Me(Me.tablerptStdTerminalRpt.LevelPositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemarksNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.RemarksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemarksNull()
            Me(Me.tablerptStdTerminalRpt.RemarksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.SubjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNameNull()
            Me(Me.tablerptStdTerminalRpt.SubjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdTerminalRpt.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptStdTerminalRpt.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdTerminalRpt.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.TeacherIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherIDNull()
            Me(Me.tablerptStdTerminalRpt.TeacherIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.TeacherNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherNameNull()
            Me(Me.tablerptStdTerminalRpt.TeacherNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRollNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.RollColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRollNull()
            Me(Me.tablerptStdTerminalRpt.RollColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherInitialsNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.TeacherInitialsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherInitialsNull()
            Me(Me.tablerptStdTerminalRpt.TeacherInitialsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBeginDateNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.BeginDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBeginDateNull()
            Me(Me.tablerptStdTerminalRpt.BeginDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAttendanceNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.AttendanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAttendanceNull()
            Me(Me.tablerptStdTerminalRpt.AttendanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslevelrollNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.levelrollColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlevelrollNull()
            Me(Me.tablerptStdTerminalRpt.levelrollColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubCatNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.SubCatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubCatNull()
            Me(Me.tablerptStdTerminalRpt.SubCatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstdPicNull() As Boolean
            Return Me.IsNull(Me.tablerptStdTerminalRpt.stdPicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstdPicNull()
            Me(Me.tablerptStdTerminalRpt.stdPicColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTodayItemizedRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTodayItemized As rptTodayItemizedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTodayItemized = CType(Me.Table,rptTodayItemizedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ammt() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayItemized.AmmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ammt' in table 'rptTodayItemized' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayItemized.AmmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDesc() As String
            Get
                Return CType(Me(Me.tablerptTodayItemized.ItemDescColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayItemized.ItemDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptTodayItemized.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayItemized.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptTodayItemized.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayItemized.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmmtNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayItemized.AmmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmmtNull()
            Me(Me.tablerptTodayItemized.AmmtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptPeriodicItemizedRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptPeriodicItemized As rptPeriodicItemizedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptPeriodicItemized = CType(Me.Table,rptPeriodicItemizedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ammt() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptPeriodicItemized.AmmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ammt' in table 'rptPeriodicItemized' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptPeriodicItemized.AmmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemDesc() As String
            Get
                Return CType(Me(Me.tablerptPeriodicItemized.ItemDescColumn),String)
            End Get
            Set
                Me(Me.tablerptPeriodicItemized.ItemDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptPeriodicItemized.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptPeriodicItemized.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptPeriodicItemized.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptPeriodicItemized.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptPeriodicItemized.DateFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFrom' in table 'rptPeriodicItemized' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptPeriodicItemized.DateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptPeriodicItemized.DateToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTo' in table 'rptPeriodicItemized' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptPeriodicItemized.DateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmmtNull() As Boolean
            Return Me.IsNull(Me.tablerptPeriodicItemized.AmmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmmtNull()
            Me(Me.tablerptPeriodicItemized.AmmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tablerptPeriodicItemized.DateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFromNull()
            Me(Me.tablerptPeriodicItemized.DateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tablerptPeriodicItemized.DateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateToNull()
            Me(Me.tablerptPeriodicItemized.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptBalBfwdRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptBalBfwd As rptBalBfwdDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptBalBfwd = CType(Me.Table,rptBalBfwdDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptBalBfwd.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptBalBfwd.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptBalBfwd.CurrentBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentBalance' in table 'rptBalBfwd' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBalBfwd.CurrentBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptBalBfwd.CurrentBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentBalanceNull()
            Me(Me.tablerptBalBfwd.CurrentBalanceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptFeesExpenseRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptFeesExpense As rptFeesExpenseDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptFeesExpense = CType(Me.Table,rptFeesExpenseDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExpenseType() As String
            Get
                Return CType(Me(Me.tablerptFeesExpense.ExpenseTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptFeesExpense.ExpenseTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expenses() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFeesExpense.ExpensesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expenses' in table 'rptFeesExpense' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFeesExpense.ExpensesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablerptFeesExpense.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablerptFeesExpense.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Receipts() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFeesExpense.ReceiptsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Receipts' in table 'rptFeesExpense' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFeesExpense.ReceiptsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Diff() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFeesExpense.DiffColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Diff' in table 'rptFeesExpense' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFeesExpense.DiffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFeesExpense.DateFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFrom' in table 'rptFeesExpense' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFeesExpense.DateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFeesExpense.DateToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTo' in table 'rptFeesExpense' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFeesExpense.DateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpensesNull() As Boolean
            Return Me.IsNull(Me.tablerptFeesExpense.ExpensesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpensesNull()
            Me(Me.tablerptFeesExpense.ExpensesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptsNull() As Boolean
            Return Me.IsNull(Me.tablerptFeesExpense.ReceiptsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptsNull()
            Me(Me.tablerptFeesExpense.ReceiptsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDiffNull() As Boolean
            Return Me.IsNull(Me.tablerptFeesExpense.DiffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDiffNull()
            Me(Me.tablerptFeesExpense.DiffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tablerptFeesExpense.DateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFromNull()
            Me(Me.tablerptFeesExpense.DateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tablerptFeesExpense.DateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateToNull()
            Me(Me.tablerptFeesExpense.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptExpensesRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptExpenses As rptExpensesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptExpenses = CType(Me.Table,rptExpensesDataTable)
        End Sub
        
    End Class
    
End Class

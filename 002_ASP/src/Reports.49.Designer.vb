Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptStdAssessmentRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptStdAssessment.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdAssessment.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.SubjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNameNull()
            Me(Me.tablerptStdAssessment.SubjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.TeacherNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherNameNull()
            Me(Me.tablerptStdAssessment.TeacherNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScoreTypeIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.ScoreTypeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScoreTypeIDNull()
            Me(Me.tablerptStdAssessment.ScoreTypeIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStdDenominationRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdDenomination As rptStdDenominationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdDenomination = CType(Me.Table,rptStdDenominationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDenomination.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDenomination.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDenomination.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDenomination.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDenomination.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDenomination.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDenomination.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDenomination.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdDenomination.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDenomination.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denomination() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDenomination.DenominationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Denomination' in table 'rptStdDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDenomination.DenominationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDenomination.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdDenomination.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDenomination.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdDenomination.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDenomination.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptStdDenomination.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDenomination.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdDenomination.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDenominationNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDenomination.DenominationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDenominationNull()
            Me(Me.tablerptStdDenomination.DenominationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStdHouseRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdHouse As rptStdHouseDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdHouse = CType(Me.Table,rptStdHouseDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdHouse.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdHouse' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdHouse.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdHouse.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdHouse' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdHouse.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdHouse.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdHouse' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdHouse.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdHouse.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdHouse' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdHouse.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdHouse.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdHouse.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdHouse.HouseIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseID' in table 'rptStdHouse' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdHouse.HouseIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdHouse.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdHouse.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdHouse.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdHouse.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptStdHouse.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptStdHouse.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdHouse.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdHouse.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStdHouse.HouseIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseIDNull()
            Me(Me.tablerptStdHouse.HouseIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStdLevelRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdLevel As rptStdLevelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdLevel = CType(Me.Table,rptStdLevelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdLevel.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdLevel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdLevel.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdLevel.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdLevel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdLevel.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdLevel.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdLevel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdLevel.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdLevel.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdLevel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdLevel.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LevelID() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.LevelIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.LevelIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tablerptStdLevel.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tablerptStdLevel.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdLevel.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdLevel.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdLevel.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdLevel.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptStdLevel.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptStdLevel.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdLevel.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdLevel.NameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStdProgramsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdPrograms As rptStdProgramsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdPrograms = CType(Me.Table,rptStdProgramsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdPrograms.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdPrograms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdPrograms.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdPrograms.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdPrograms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdPrograms.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdPrograms.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdPrograms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdPrograms.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdPrograms.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdPrograms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdPrograms.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProgramID() As String
            Get
                Return CType(Me(Me.tablerptStdPrograms.ProgramIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdPrograms.ProgramIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProgramName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdPrograms.ProgramNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProgramName' in table 'rptStdPrograms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdPrograms.ProgramNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProgramCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdPrograms.ProgramCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProgramCode' in table 'rptStdPrograms' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdPrograms.ProgramCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdPrograms.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdPrograms.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdPrograms.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdPrograms.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptStdPrograms.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptStdPrograms.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdPrograms.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdPrograms.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProgramNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdPrograms.ProgramNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProgramNameNull()
            Me(Me.tablerptStdPrograms.ProgramNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProgramCodeNull() As Boolean
            Return Me.IsNull(Me.tablerptStdPrograms.ProgramCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProgramCodeNull()
            Me(Me.tablerptStdPrograms.ProgramCodeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptStdScholarshipRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdScholarship As rptStdScholarshipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdScholarship = CType(Me.Table,rptStdScholarshipDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdScholarship.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdScholarship.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdScholarship.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdScholarship' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdScholarship.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdScholarship.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdScholarship.GenderColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

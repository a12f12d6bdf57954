Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptStudentDemoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.HomePhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHomePhoneNull()
            Me(Me.tablerptStudentDemo.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGuardEmailNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.GuardEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGuardEmailNull()
            Me(Me.tablerptStudentDemo.GuardEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGuAddressNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.GuAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGuAddressNull()
            Me(Me.tablerptStudentDemo.GuAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScholarshipNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.ScholarshipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScholarshipNull()
            Me(Me.tablerptStudentDemo.ScholarshipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhotoNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.PhotoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhotoNull()
            Me(Me.tablerptStudentDemo.PhotoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tablerptStudentDemo.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDormitoryNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.DormitoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDormitoryNull()
            Me(Me.tablerptStudentDemo.DormitoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGraduatedNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.GraduatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGraduatedNull()
            Me(Me.tablerptStudentDemo.GraduatedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptAdmissionListRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptAdmissionList As rptAdmissionListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptAdmissionList = CType(Me.Table,rptAdmissionListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdmissionDate() As Date
            Get
                Return CType(Me(Me.tablerptAdmissionList.AdmissionDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptAdmissionList.AdmissionDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nationality() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.NationalityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nationality' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.NationalityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.CityColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdmittedTo() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.AdmittedToColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.AdmittedToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Scholarship() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.ScholarshipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Scholarship' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.ScholarshipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Graduated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.GraduatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Graduated' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.GraduatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAdmissionList.ClassIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassID' in table 'rptAdmissionList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAdmissionList.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptAdmissionList.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAdmissionList.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptAdmissionList.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationalityNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.NationalityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationalityNull()
            Me(Me.tablerptAdmissionList.NationalityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScholarshipNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.ScholarshipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScholarshipNull()
            Me(Me.tablerptAdmissionList.ScholarshipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptAdmissionList.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptAdmissionList.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGraduatedNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.GraduatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGraduatedNull()
            Me(Me.tablerptAdmissionList.GraduatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassIDNull() As Boolean
            Return Me.IsNull(Me.tablerptAdmissionList.ClassIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassIDNull()
            Me(Me.tablerptAdmissionList.ClassIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptClassListRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptClassList As rptClassListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptClassList = CType(Me.Table,rptClassListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptClassList.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassList.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptClassList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassList.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptClassList.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateAssigned() As Date
            Get
                Return CType(Me(Me.tablerptClassList.DateAssignedColumn),Date)
            End Get
            Set
                Me(Me.tablerptClassList.DateAssignedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptClassList.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptClassList.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptClassList.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassList.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptClassList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassList.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassList.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptClassList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassList.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassList.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptClassList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassList.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassList.TeacherIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherID' in table 'rptClassList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassList.TeacherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassList.TeacherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptClassList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassList.TeacherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptClassList.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptClassList.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptClassList.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptClassList.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassList.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptClassList.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptClassList.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptClassList.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptClassList.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptClassList.HouseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseNull()
            Me(Me.tablerptClassList.HouseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptClassList.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptClassList.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherIDNull() As Boolean
            Return Me.IsNull(Me.tablerptClassList.TeacherIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherIDNull()
            Me(Me.tablerptClassList.TeacherIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherNameNull() As Boolean
            Return Me.IsNull(Me.tablerptClassList.TeacherNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherNameNull()
            Me(Me.tablerptClassList.TeacherNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptClassTeacherRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptClassTeacher As rptClassTeacherDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptClassTeacher = CType(Me.Table,rptClassTeacherDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherID() As String
            Get
                Return CType(Me(Me.tablerptClassTeacher.TeacherIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassTeacher.TeacherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassTeacher.TeacherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptClassTeacher' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassTeacher.TeacherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTeacherNameNull() As Boolean
            Return Me.IsNull(Me.tablerptClassTeacher.TeacherNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherNameNull()
            Me(Me.tablerptClassTeacher.TeacherNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptStdAssessmentRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdAssessment As rptStdAssessmentDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdAssessment = CType(Me.Table,rptStdAssessmentDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property House() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.HouseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.HouseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mark() As Double
            Get
                Return CType(Me(Me.tablerptStdAssessment.MarkColumn),Double)
            End Get
            Set
                Me(Me.tablerptStdAssessment.MarkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExamType() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.ExamTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.ExamTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.SubjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubjectName' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.SubjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AssessmentDate() As Date
            Get
                Return CType(Me(Me.tablerptStdAssessment.AssessmentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptStdAssessment.AssessmentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.TeacherIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.TeacherIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TeacherName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.TeacherNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.TeacherNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScoreTypeID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdAssessment.ScoreTypeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScoreTypeID' in table 'rptStdAssessment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdAssessment.ScoreTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectID() As String
            Get
                Return CType(Me(Me.tablerptStdAssessment.SubjectIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdAssessment.SubjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdAssessment.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdAssessment.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseNull() As Boolean
            Return Me.IsNull(Me.tablerptStdAssessment.HouseColumn)
        End Function
        
    End Class
    
End Class

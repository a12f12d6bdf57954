Partial Public Class Reports
    Inherits Global.System.Data.DataSet

    Partial Public Class StudentBillPartRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsScholarshipAmountNull() As Boolean
            ' DataRow.IsNull is True only for DBNull. A typed read of a DBNull amount fails rather
            ' than yielding zero, so test this first when a bill carries no scholarship.
            Return Me.IsNull(Me.tableStudentBillPart.ScholarshipAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetScholarshipAmountNull()
            ' This stores DBNull, not zero. Report code that sums scholarship amounts must skip
            ' such rows or treat them as zero itself.
            Me(Me.tableStudentBillPart.ScholarshipAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptPermitStudentsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Row of the permit report: fees, payments, balance, percentage, expiry and permitted
        ''' amount per student, term and class. The table's column objects are held here so that
        ''' each property reads its own column directly.
        ''' </summary>
        Private tablerptPermitStudents As rptPermitStudentsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast succeeds because the table building this row is an
            ' rptPermitStudentsDataTable. If this row type were given to another table, the
            ' constructor would throw here.
            Me.tablerptPermitStudents = CType(Me.Table, rptPermitStudentsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SchoolID() As String
            Get
                ' This getter has no Try block. A DBNull here surfaces as a plain
                ' InvalidCastException, not a StrongTypingException, so callers that catch only
                ' the latter will miss it.
                Return CType(Me(Me.tablerptPermitStudents.SchoolIDColumn), String)
            End Get
            Set(ByVal Value As String)
                ' Writing through the row indexer runs the column's type checks and constraints
                ' and raises the table's column-change events. A value that fails them throws
                ' here, before anything is stored.
                Me(Me.tablerptPermitStudents.SchoolIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptPermitStudents.StudentIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptPermitStudents.StudentIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                ' StudentName may be DBNull. The catch turns the failed cast into a
                ' StrongTypingException that names the column and table, with the original cast
                ' error kept as the inner exception.
                Try
                    Return CType(Me(Me.tablerptPermitStudents.StudentNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is translated. Any other failure from the row
                    ' indexer, such as reading a deleted or detached row, passes through
                    ' unchanged.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptPermitStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptPermitStudents.StudentNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptPermitStudents.ClassNameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptPermitStudents.ClassNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptPermitStudents.TermNameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptPermitStudents.TermNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptPermitStudents.AcademicYearColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptPermitStudents.AcademicYearColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalTermFees() As Double
            Get
                Try
                    ' There is no default of zero. A missing term fee throws on read, so totals
                    ' built from these rows must check IsTotalTermFeesNull before adding.
                    Return CType(Me(Me.tablerptPermitStudents.TotalTermFeesColumn), Double)
                Catch e As Global.System.InvalidCastException
                    ' The message is split across two literals only for line length; the two parts
                    ' join into one sentence.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTermFees' in table 'rptPermitStudents' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tablerptPermitStudents.TotalTermFeesColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CurrentBalance() As Double
            Get
                Try
                    ' CurrentBalance can be DBNull independently of TotalTermFees and TotalPmmts.
                    ' A row that has a fee but no balance still throws on this read.
                    Return CType(Me(Me.tablerptPermitStudents.CurrentBalanceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentBalance' in table 'rptPermitStudents' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tablerptPermitStudents.CurrentBalanceColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalPmmts() As Double
            Get
                Try
                    ' A student with no recorded payments may hold DBNull here, not zero. Use
                    ' IsTotalPmmtsNull to tell "nothing paid" apart from a paid total of 0.
                    Return CType(Me(Me.tablerptPermitStudents.TotalPmmtsColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPmmts' in table 'rptPermitStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tablerptPermitStudents.TotalPmmtsColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DayBoarding() As String
            Get
                Try
                    ' DayBoarding is read as free text; the values it may hold are not enforced in
                    ' this class.
                    Return CType(Me(Me.tablerptPermitStudents.DayBoardingColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptPermitStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptPermitStudents.DayBoardingColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Percentage() As Decimal
            Get
                ' Percentage has no Is…Null/Set…Null pair and no Try block. A DBNull value throws
                ' a raw InvalidCastException from the Decimal conversion.
                Return CType(Me(Me.tablerptPermitStudents.PercentageColumn), Decimal)
            End Get
            Set(ByVal Value As Decimal)
                Me(Me.tablerptPermitStudents.PercentageColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Expiry() As Date
            Get
                Try
                    ' There is no sentinel date. A permit without an expiry throws on read, so
                    ' check IsExpiryNull before comparing against the current date.
                    Return CType(Me(Me.tablerptPermitStudents.ExpiryColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expiry' in table 'rptPermitStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Date)
                ' Date is a value type, so Nothing cannot clear this column; it would store the
                ' minimum date. Use SetExpiryNull to mark the expiry as absent.
                Me(Me.tablerptPermitStudents.ExpiryColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PermitedAmount() As Double
            Get
                Try
                    ' PermitedAmount is kept as its own column, not computed from fees or balance
                    ' in this class. Nothing here keeps the two in step.
                    Return CType(Me(Me.tablerptPermitStudents.PermitedAmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PermitedAmount' in table 'rptPermitStudents' is DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                ' Doubles are stored as given. Rounding of money values, if any, must happen
                ' before this setter is called.
                Me(Me.tablerptPermitStudents.PermitedAmountColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            ' Only the columns that allow DBNull get an Is…Null/Set…Null pair. The other columns
            ' of this row have none.
            Return Me.IsNull(Me.tablerptPermitStudents.StudentNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            ' Convert.DBNull is the same object as DBNull.Value. Assigning it is how a column is
            ' emptied, since a typed setter cannot accept DBNull.
            Me(Me.tablerptPermitStudents.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalTermFeesNull() As Boolean
            ' Test this before reading TotalTermFees. The getter throws rather than returning a
            ' default.
            Return Me.IsNull(Me.tablerptPermitStudents.TotalTermFeesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalTermFeesNull()
            Me(Me.tablerptPermitStudents.TotalTermFeesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCurrentBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptPermitStudents.CurrentBalanceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCurrentBalanceNull()
            ' Clearing the balance leaves TotalTermFees and TotalPmmts untouched, so the three
            ' columns may then disagree on whether the row has money data.
            Me(Me.tablerptPermitStudents.CurrentBalanceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalPmmtsNull() As Boolean
            Return Me.IsNull(Me.tablerptPermitStudents.TotalPmmtsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalPmmtsNull()
            Me(Me.tablerptPermitStudents.TotalPmmtsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptPermitStudents.DayBoardingColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptPermitStudents.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsExpiryNull() As Boolean
            Return Me.IsNull(Me.tablerptPermitStudents.ExpiryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetExpiryNull()
            Me(Me.tablerptPermitStudents.ExpiryColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPermitedAmountNull() As Boolean
            Return Me.IsNull(Me.tablerptPermitStudents.PermitedAmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPermitedAmountNull()
            Me(Me.tablerptPermitStudents.PermitedAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptCurrentStudentsRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Row of the current-students listing. Programme, category, teacher, dormitory, house and
        ''' scholarship links may each be DBNull; names and school, class and level fields have no
        ''' null check.
        ''' </summary>
        Private tablerptCurrentStudents As rptCurrentStudentsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast relies on the row being created by an rptCurrentStudentsDataTable, which
            ' the Friend constructor ensures.
            Me.tablerptCurrentStudents = CType(Me.Table, rptCurrentStudentsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                ' StudentID has no null guard. A DBNull here fails with a plain
                ' InvalidCastException.
                Return CType(Me(Me.tablerptCurrentStudents.StudentIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.StudentIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                Try
                    Return CType(Me(Me.tablerptCurrentStudents.StudentNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.StudentNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.GenderColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.GenderColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property HouseID() As String
            Get
                Try
                    ' HouseID may be DBNull for students not assigned to a house. Guard with
                    ' IsHouseIDNull before reading.
                    Return CType(Me(Me.tablerptCurrentStudents.HouseIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseID' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.HouseIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.SchoolIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.SchoolIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.ClassIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.ClassIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DormID() As String
            Get
                Try
                    ' A day student may have no dormitory, so DormID can be DBNull. Reading it
                    ' without IsDormIDNull throws StrongTypingException.
                    Return CType(Me(Me.tablerptCurrentStudents.DormIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DormID' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.DormIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ScholarshipID() As String
            Get
                Try
                    ' ScholarshipID holds DBNull, not an empty string, when the student has no
                    ' scholarship. An empty-string test will not see that case.
                    Return CType(Me(Me.tablerptCurrentStudents.ScholarshipIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScholarshipID' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.ScholarshipIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ProgramID() As String
            Get
                Try
                    Return CType(Me(Me.tablerptCurrentStudents.ProgramIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProgramID' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.ProgramIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CategoryID() As String
            Get
                Try
                    Return CType(Me(Me.tablerptCurrentStudents.CategoryIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CategoryID' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.CategoryIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TeacherID() As String
            Get
                Try
                    ' TeacherID can be DBNull for a class with no assigned teacher. Check
                    ' IsTeacherIDNull before reading.
                    Return CType(Me(Me.tablerptCurrentStudents.TeacherIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherID' in table 'rptCurrentStudents' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.TeacherIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.ClassNameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.ClassNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.TermNameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.TermNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.AcademicYearColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.AcademicYearColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LevelID() As String
            Get
                Return CType(Me(Me.tablerptCurrentStudents.LevelIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.LevelIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                ' Description has no null pair on this row, unlike the same-named column on
                ' rptOverAllPosRow. A DBNull here throws InvalidCastException.
                Return CType(Me(Me.tablerptCurrentStudents.DescriptionColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptCurrentStudents.DescriptionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.StudentNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptCurrentStudents.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsHouseIDNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.HouseIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetHouseIDNull()
            Me(Me.tablerptCurrentStudents.HouseIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDormIDNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.DormIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDormIDNull()
            Me(Me.tablerptCurrentStudents.DormIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsScholarshipIDNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.ScholarshipIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetScholarshipIDNull()
            Me(Me.tablerptCurrentStudents.ScholarshipIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsProgramIDNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.ProgramIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetProgramIDNull()
            Me(Me.tablerptCurrentStudents.ProgramIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.CategoryIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCategoryIDNull()
            Me(Me.tablerptCurrentStudents.CategoryIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTeacherIDNull() As Boolean
            Return Me.IsNull(Me.tablerptCurrentStudents.TeacherIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTeacherIDNull()
            Me(Me.tablerptCurrentStudents.TeacherIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptGradeRefRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Row of the grade reference table: a marks band, its grade, a remark and Col. Only Grade
        ''' lacks a null check.
        ''' </summary>
        Private tablerptGradeRef As rptGradeRefDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptGradeRef = CType(Me.Table, rptGradeRefDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Marks() As String
            Get
                Try
                    ' Marks is held as text, not a number. Any range comparison against a
                    ' student's score must parse it first, and a DBNull band throws
                    ' StrongTypingException.
                    Return CType(Me(Me.tablerptGradeRef.MarksColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Marks' in table 'rptGradeRef' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptGradeRef.MarksColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Grade() As String
            Get
                ' Grade is the one column here without a null guard, so a DBNull grade fails with
                ' a raw InvalidCastException.
                Return CType(Me(Me.tablerptGradeRef.GradeColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptGradeRef.GradeColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Remark() As String
            Get
                Try
                    Return CType(Me(Me.tablerptGradeRef.RemarkColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remark' in table 'rptGradeRef' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptGradeRef.RemarkColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Col() As String
            Get
                Try
                    Return CType(Me(Me.tablerptGradeRef.ColColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Col' in table 'rptGradeRef' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptGradeRef.ColColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMarksNull() As Boolean
            Return Me.IsNull(Me.tablerptGradeRef.MarksColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMarksNull()
            Me(Me.tablerptGradeRef.MarksColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRemarkNull() As Boolean
            Return Me.IsNull(Me.tablerptGradeRef.RemarkColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRemarkNull()
            Me(Me.tablerptGradeRef.RemarkColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsColNull() As Boolean
            Return Me.IsNull(Me.tablerptGradeRef.ColColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetColNull()
            Me(Me.tablerptGradeRef.ColColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptOverAllPosRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Row of the overall position report: total marks and class and level positions per
        ''' student and term.
        ''' </summary>
        Private tablerptOverAllPos As rptOverAllPosDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptOverAllPos = CType(Me.Table, rptOverAllPosDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.StudentIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.StudentIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                Try
                    Return CType(Me(Me.tablerptOverAllPos.StudentNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptOverAllPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.StudentNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.GenderColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.GenderColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.TermIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.TermIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassID() As String
            Get
                Try
                    ' ClassID may be DBNull on this row, unlike on rptCurrentStudentsRow.
                    ' Positions taken across a level may carry no class.
                    Return CType(Me(Me.tablerptOverAllPos.ClassIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassID' in table 'rptOverAllPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.ClassIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalMarks() As Double
            Get
                ' TotalMarks has no null guard. A student with no marks must be stored as 0 or
                ' left out, because DBNull throws on read.
                Return CType(Me(Me.tablerptOverAllPos.TotalMarksColumn), Double)
            End Get
            Set(ByVal Value As Double)
                Me(Me.tablerptOverAllPos.TotalMarksColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OverallClassPos() As Long
            Get
                Try
                    ' OverallClassPos is DBNull until positions are assigned. Reading it before
                    ' then throws StrongTypingException, so check IsOverallClassPosNull first.
                    Return CType(Me(Me.tablerptOverAllPos.OverallClassPosColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverallClassPos' in table 'rptOverAllPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Long)
                ' Stored as Long. Ties and gaps in ranking are whatever the caller writes; nothing
                ' here keeps positions unique or consecutive.
                Me(Me.tablerptOverAllPos.OverallClassPosColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property OverallLevelPos() As Long
            Get
                Try
                    ' The level position is set separately from the class position, so either one
                    ' can be DBNull while the other holds a value.
                    Return CType(Me(Me.tablerptOverAllPos.OverallLevelPosColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverallLevelPos' in table 'rptOverAllPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Long)
                Me(Me.tablerptOverAllPos.OverallLevelPosColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.ClassNameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.ClassNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.TermNameColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.TermNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.AcademicYearColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.AcademicYearColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.YearIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.YearIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptOverAllPos.SchoolIDColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.SchoolIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CatID() As String
            Get
                Try
                    ' CatID may be DBNull. Guard with IsCatIDNull before grouping rows by
                    ' category.
                    Return CType(Me(Me.tablerptOverAllPos.CatIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CatID' in table 'rptOverAllPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.CatIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tablerptOverAllPos.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'rptOverAllPos' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptOverAllPos.DescriptionColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptOverAllPos.StudentNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptOverAllPos.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsClassIDNull() As Boolean
            Return Me.IsNull(Me.tablerptOverAllPos.ClassIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetClassIDNull()
            Me(Me.tablerptOverAllPos.ClassIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOverallClassPosNull() As Boolean
            Return Me.IsNull(Me.tablerptOverAllPos.OverallClassPosColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOverallClassPosNull()
            ' Clearing a position stores DBNull. Later reads must go through IsOverallClassPosNull
            ' or they throw.
            Me(Me.tablerptOverAllPos.OverallClassPosColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOverallLevelPosNull() As Boolean
            Return Me.IsNull(Me.tablerptOverAllPos.OverallLevelPosColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOverallLevelPosNull()
            Me(Me.tablerptOverAllPos.OverallLevelPosColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCatIDNull() As Boolean
            Return Me.IsNull(Me.tablerptOverAllPos.CatIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCatIDNull()
            Me(Me.tablerptOverAllPos.CatIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tablerptOverAllPos.DescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescriptionNull()
            Me(Me.tablerptOverAllPos.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class rptStdTerminalRptRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdTerminalRpt = CType(Me.Table, rptStdTerminalRptDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassPos() As Long
            Get
                Try
                    ' ClassPos is DBNull when no position was computed for the term. Reading it
                    ' throws StrongTypingException rather than returning 0.
                    Return CType(Me(Me.tablerptStdTerminalRpt.ClassPosColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassPos' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Long)
                Me(Me.tablerptStdTerminalRpt.ClassPosColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property LevelPos() As Long
            Get
                Try
                    ' LevelPos is independent of ClassPos. Check each one's null state on its own
                    ' before printing.
                    Return CType(Me(Me.tablerptStdTerminalRpt.LevelPosColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LevelPos' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Long)
                Me(Me.tablerptStdTerminalRpt.LevelPosColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Try
                    ' StudentID is guarded here, unlike on the other report rows, so a
                    ' terminal-report row may exist without a student key.
                    Return CType(Me(Me.tablerptStdTerminalRpt.StudentIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptStdTerminalRpt.StudentIDColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                Try
                    Return CType(Me(Me.tablerptStdTerminalRpt.StudentNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdTerminalRpt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptStdTerminalRpt.StudentNameColumn) = Value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Gender() As String
            Get
                ' Gender has no null guard. A DBNull value throws a raw InvalidCastException from
                ' the string conversion.
                Return CType(Me(Me.tablerptStdTerminalRpt.GenderColumn), String)
            End Get
            Set(ByVal Value As String)
                Me(Me.tablerptStdTerminalRpt.GenderColumn) = Value
            End Set
        End Property

    End Class

End Class

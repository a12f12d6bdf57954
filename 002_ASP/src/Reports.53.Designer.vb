Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class getStudentScholarshipRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablegetStudentScholarship.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablegetStudentScholarship.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablegetStudentScholarship.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablegetStudentScholarship.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchWaive() As Double
            Get
                Try 
                    Return CType(Me(Me.tablegetStudentScholarship.SchWaiveColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchWaive' in table 'getStudentScholarship' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetStudentScholarship.SchWaiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablegetStudentScholarship.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablegetStudentScholarship.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSponsorNull() As Boolean
            Return Me.IsNull(Me.tablegetStudentScholarship.SponsorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSponsorNull()
            Me(Me.tablegetStudentScholarship.SponsorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablegetStudentScholarship.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablegetStudentScholarship.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSchWaiveNull() As Boolean
            Return Me.IsNull(Me.tablegetStudentScholarship.SchWaiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSchWaiveNull()
            Me(Me.tablegetStudentScholarship.SchWaiveColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptAllCombinedPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptAllCombinedPayments As rptAllCombinedPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptAllCombinedPayments = CType(Me.Table,rptAllCombinedPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ammt() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptAllCombinedPayments.AmmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ammt' in table 'rptAllCombinedPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.AmmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablerptAllCombinedPayments.TypeColumn),String)
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptAllCombinedPayments.TotalFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFees' in table 'rptAllCombinedPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.TotalFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptAllCombinedPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptAllCombinedPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptAllCombinedPayments.DateFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFrom' in table 'rptAllCombinedPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.DateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTo() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptAllCombinedPayments.DateToColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTo' in table 'rptAllCombinedPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllCombinedPayments.DateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmmtNull() As Boolean
            Return Me.IsNull(Me.tablerptAllCombinedPayments.AmmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmmtNull()
            Me(Me.tablerptAllCombinedPayments.AmmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptAllCombinedPayments.TotalFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalFeesNull()
            Me(Me.tablerptAllCombinedPayments.TotalFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tablerptAllCombinedPayments.DateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFromNull()
            Me(Me.tablerptAllCombinedPayments.DateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tablerptAllCombinedPayments.DateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateToNull()
            Me(Me.tablerptAllCombinedPayments.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptAllOtherPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptAllOtherPayments As rptAllOtherPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptAllOtherPayments = CType(Me.Table,rptAllOtherPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.TypeColumn),String)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllOtherPayments.DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptAllOtherPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllOtherPayments.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptAllOtherPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashierID() As String
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.CashierIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.CashierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.PaymentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptAllOtherPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptAllOtherPayments.DateFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFrom' in table 'rptAllOtherPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.DateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTo() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptAllOtherPayments.DateToColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTo' in table 'rptAllOtherPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllOtherPayments.DateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablerptAllOtherPayments.DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrNull()
            Me(Me.tablerptAllOtherPayments.DescrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptAllOtherPayments.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptAllOtherPayments.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tablerptAllOtherPayments.DateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFromNull()
            Me(Me.tablerptAllOtherPayments.DateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tablerptAllOtherPayments.DateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateToNull()
            Me(Me.tablerptAllOtherPayments.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTodayFeesPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTodayFeesPayments As rptTodayFeesPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTodayFeesPayments = CType(Me.Table,rptTodayFeesPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFeesPayments.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptTodayFeesPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFeesPayments.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptTodayFeesPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFeesPayments.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptTodayFeesPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.PaymentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFeesPayments.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptTodayFeesPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankName() As String
            Get
                Return CType(Me(Me.tablerptTodayFeesPayments.BankNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.BankNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentVoucher() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFeesPayments.PaymentVoucherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentVoucher' in table 'rptTodayFeesPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFeesPayments.PaymentVoucherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFeesPayments.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptTodayFeesPayments.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFeesPayments.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptTodayFeesPayments.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFeesPayments.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptTodayFeesPayments.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFeesPayments.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptTodayFeesPayments.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentVoucherNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFeesPayments.PaymentVoucherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentVoucherNull()
            Me(Me.tablerptTodayFeesPayments.PaymentVoucherColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTodayOtherPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTodayOtherPayments As rptTodayOtherPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTodayOtherPayments = CType(Me.Table,rptTodayOtherPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.TypeColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayOtherPayments.DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptTodayOtherPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayOtherPayments.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptTodayOtherPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashierID() As String
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.CashierIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.CashierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.PaymentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptTodayOtherPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayOtherPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayOtherPayments.DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrNull()
            Me(Me.tablerptTodayOtherPayments.DescrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayOtherPayments.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptTodayOtherPayments.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptTodayCombinedPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTodayCombinedPayments As rptTodayCombinedPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTodayCombinedPayments = CType(Me.Table,rptTodayCombinedPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ammt() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayCombinedPayments.AmmtColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ammt' in table 'rptTodayCombinedPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayCombinedPayments.AmmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As String
            Get
                Return CType(Me(Me.tablerptTodayCombinedPayments.TypeColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayCombinedPayments.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptTodayCombinedPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayCombinedPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptTodayCombinedPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayCombinedPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayCombinedPayments.TotalFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalFees' in table 'rptTodayCombinedPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayCombinedPayments.TotalFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmmtNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayCombinedPayments.AmmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmmtNull()
            Me(Me.tablerptTodayCombinedPayments.AmmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayCombinedPayments.TotalFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalFeesNull()
            Me(Me.tablerptTodayCombinedPayments.TotalFeesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class StudentBillPartRow
        Inherits Global.System.Data.DataRow
        
        Private tableStudentBillPart As StudentBillPartDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableStudentBillPart = CType(Me.Table,StudentBillPartDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tableStudentBillPart.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tableStudentBillPart.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tableStudentBillPart.TermIDColumn),String)
            End Get
            Set
                Me(Me.tableStudentBillPart.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tableStudentBillPart.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tableStudentBillPart.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ADDFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStudentBillPart.ADDFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADDFees' in table 'StudentBillPart' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentBillPart.ADDFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScholarshipAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableStudentBillPart.ScholarshipAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScholarshipAmount' in table 'StudentBillPart' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStudentBillPart.ScholarshipAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsADDFeesNull() As Boolean
            Return Me.IsNull(Me.tableStudentBillPart.ADDFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetADDFeesNull()
            Me(Me.tableStudentBillPart.ADDFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class

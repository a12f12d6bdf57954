Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptTermFundPaysRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentAsNull()
            Me(Me.tablerptTermFundPays.PaymentAsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaymentTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.PaymentTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentTypeNull()
            Me(Me.tablerptTermFundPays.PaymentTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaymentDateNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.PaymentDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentDateNull()
            Me(Me.tablerptTermFundPays.PaymentDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptTermFundPays.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCashierIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.CashierIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCashierIDNull()
            Me(Me.tablerptTermFundPays.CashierIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.BalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBalanceNull()
            Me(Me.tablerptTermFundPays.BalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBankIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.BankIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBankIDNull()
            Me(Me.tablerptTermFundPays.BankIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaymentVoucherNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.PaymentVoucherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentVoucherNull()
            Me(Me.tablerptTermFundPays.PaymentVoucherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptTermFundPays.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptFundCurrentBalanceRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptFundCurrentBalance As rptFundCurrentBalanceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptFundCurrentBalance = CType(Me.Table,rptFundCurrentBalanceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptFundCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptFundCurrentBalance.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptFundCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptFundCurrentBalance.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptFundCurrentBalance.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptFundCurrentBalance.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BalBF() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.BalBFColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalBF' in table 'rptFundCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.BalBFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptFundCurrentBalance.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.TermFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermFees' in table 'rptFundCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.TermFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalPmmts() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.TotalPmmtsColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPmmts' in table 'rptFundCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.TotalPmmtsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TotalTermFees() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.TotalTermFeesColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTermFees' in table 'rptFundCurrentBalance' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.TotalTermFeesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CurrentBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.CurrentBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentBalance' in table 'rptFundCurrentBalance' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.CurrentBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFundCurrentBalance.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptFundCurrentBalance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptFundCurrentBalance.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptFundCurrentBalance.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptFundCurrentBalance.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptFundCurrentBalance.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBalBFNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.BalBFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBalBFNull()
            Me(Me.tablerptFundCurrentBalance.BalBFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTermFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.TermFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTermFeesNull()
            Me(Me.tablerptFundCurrentBalance.TermFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalPmmtsNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.TotalPmmtsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalPmmtsNull()
            Me(Me.tablerptFundCurrentBalance.TotalPmmtsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTotalTermFeesNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.TotalTermFeesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTotalTermFeesNull()
            Me(Me.tablerptFundCurrentBalance.TotalTermFeesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCurrentBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.CurrentBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCurrentBalanceNull()
            Me(Me.tablerptFundCurrentBalance.CurrentBalanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptFundCurrentBalance.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptFundCurrentBalance.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class getFundRow
        Inherits Global.System.Data.DataRow
        
        Private tablegetFund As getFundDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablegetFund = CType(Me.Table,getFundDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FeesItemID() As String
            Get
                Return CType(Me(Me.tablegetFund.FeesItemIDColumn),String)
            End Get
            Set
                Me(Me.tablegetFund.FeesItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablegetFund.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablegetFund.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablegetFund.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablegetFund.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablegetFund.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablegetFund.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablegetFund.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablegetFund.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablegetFund.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablegetFund.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablegetFund.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablegetFund.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Info() As String
            Get
                Try 
                    Return CType(Me(Me.tablegetFund.InfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Info' in table 'getFund' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetFund.InfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BeginDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablegetFund.BeginDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BeginDate' in table 'getFund' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetFund.BeginDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInfoNull() As Boolean
            Return Me.IsNull(Me.tablegetFund.InfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInfoNull()
            Me(Me.tablegetFund.InfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBeginDateNull() As Boolean
            Return Me.IsNull(Me.tablegetFund.BeginDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBeginDateNull()
            Me(Me.tablegetFund.BeginDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptFundBalBfwdRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptFundBalBfwd As rptFundBalBfwdDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptFundBalBfwd = CType(Me.Table,rptFundBalBfwdDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFundBalBfwd.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptFundBalBfwd' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundBalBfwd.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CurrentBalance() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptFundBalBfwd.CurrentBalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentBalance' in table 'rptFundBalBfwd' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundBalBfwd.CurrentBalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptFundBalBfwd.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptFundBalBfwd.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCurrentBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptFundBalBfwd.CurrentBalanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCurrentBalanceNull()
            Me(Me.tablerptFundBalBfwd.CurrentBalanceColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptFundSignRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptFundSign As rptFundSignDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptFundSign = CType(Me.Table,rptFundSignDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Title() As String
            Get
                Return CType(Me(Me.tablerptFundSign.TitleColumn),String)
            End Get
            Set
                Me(Me.tablerptFundSign.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Signature() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptFundSign.SignatureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Signature' in table 'rptFundSign' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundSign.SignatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFundSign.DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptFundSign' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFundSign.DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSignatureNull() As Boolean
            Return Me.IsNull(Me.tablerptFundSign.SignatureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSignatureNull()
            Me(Me.tablerptFundSign.SignatureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablerptFundSign.DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescrNull()
            Me(Me.tablerptFundSign.DescrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptTodayFundPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTodayFundPayments As rptTodayFundPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTodayFundPayments = CType(Me.Table,rptTodayFundPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFundPayments.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptTodayFundPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFundPayments.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptTodayFundPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFundPayments.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptTodayFundPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaymentDate() As Date
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.PaymentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFundPayments.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptTodayFundPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptTodayFundPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BankName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFundPayments.BankNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankName' in table 'rptTodayFundPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.BankNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaymentVoucher() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTodayFundPayments.PaymentVoucherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentVoucher' in table 'rptTodayFundPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTodayFundPayments.PaymentVoucherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFundPayments.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptTodayFundPayments.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFundPayments.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptTodayFundPayments.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFundPayments.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptTodayFundPayments.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFundPayments.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptTodayFundPayments.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBankNameNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFundPayments.BankNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBankNameNull()
            Me(Me.tablerptTodayFundPayments.BankNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaymentVoucherNull() As Boolean
            Return Me.IsNull(Me.tablerptTodayFundPayments.PaymentVoucherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentVoucherNull()
            Me(Me.tablerptTodayFundPayments.PaymentVoucherColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class rptGenericBillRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptGenericBill As rptGenericBillDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptGenericBill = CType(Me.Table,rptGenericBillDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptGenericBill.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptGenericBill.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ResStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGenericBill.ResStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResStatus' in table 'rptGenericBill' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGenericBill.ResStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptGenericBill.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptGenericBill.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablerptGenericBill.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablerptGenericBill.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptGenericBill.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptGenericBill.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptGenericBill.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptGenericBill.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptGenericBill.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptGenericBill.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsResStatusNull() As Boolean
            Return Me.IsNull(Me.tablerptGenericBill.ResStatusColumn)
        End Function
        
    End Class
    
End Class

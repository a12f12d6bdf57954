Partial Public Class Reports
    Inherits Global.System.Data.DataSet

    Partial Public Class rptGenericBillRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetResStatusNull()
            Me(Me.tablerptGenericBill.ResStatusColumn) = Global.System.Convert.DBNull
        End Sub


    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class rptReceiptRow
        Inherits Global.System.Data.DataRow

        Private tablerptReceipt As rptReceiptDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptReceipt = CType(Me.Table, rptReceiptDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaymentDate() As Date
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.PaymentDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentDate' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablerptReceipt.PaymentDateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Amount() As Double
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.AmountColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptReceipt.AmountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Ammtinwords() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.AmmtinwordsColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ammtinwords' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.AmmtinwordsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Cashier() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.CashierColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cashier' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.CashierColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Descr() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.DescrColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.DescrColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaidBy() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.PaidByColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaidBy' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.PaidByColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ReceiptNo() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.ReceiptNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.ReceiptNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Balance() As Double
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.BalanceColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tablerptReceipt.BalanceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.StudentIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.StudentIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Class]() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.ClassColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Class' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.ClassColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Term() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.TermColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Term' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.TermColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.AcademicYearColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AcademicYear' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.AcademicYearColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Reprinted() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.ReprintedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Reprinted' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.ReprintedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Bank() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.BankColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Bank' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.BankColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PaymentVoucher() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.PaymentVoucherColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentVoucher' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.PaymentVoucherColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Signature() As Byte()
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.SignatureColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Signature' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tablerptReceipt.SignatureColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SignTitle() As String
            Get
                Try
                    Return CType(Me(Me.tablerptReceipt.SignTitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SignTitle' in table 'rptReceipt' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptReceipt.SignTitleColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaymentDateNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.PaymentDateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentDateNull()
            Me(Me.tablerptReceipt.PaymentDateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.AmountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAmountNull()
            Me(Me.tablerptReceipt.AmountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAmmtinwordsNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.AmmtinwordsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAmmtinwordsNull()
            Me(Me.tablerptReceipt.AmmtinwordsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCashierNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.CashierColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCashierNull()
            Me(Me.tablerptReceipt.CashierColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.DescrColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDescrNull()
            Me(Me.tablerptReceipt.DescrColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaidByNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.PaidByColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaidByNull()
            Me(Me.tablerptReceipt.PaidByColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.ReceiptNoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptReceipt.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBalanceNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.BalanceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBalanceNull()
            Me(Me.tablerptReceipt.BalanceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNameNull()
            Me(Me.tablerptReceipt.NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.StudentIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptReceipt.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsClassNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.ClassColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetClassNull()
            Me(Me.tablerptReceipt.ClassColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTermNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.TermColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTermNull()
            Me(Me.tablerptReceipt.TermColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAcademicYearNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.AcademicYearColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAcademicYearNull()
            Me(Me.tablerptReceipt.AcademicYearColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsReprintedNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.ReprintedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetReprintedNull()
            Me(Me.tablerptReceipt.ReprintedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsBankNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.BankColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetBankNull()
            Me(Me.tablerptReceipt.BankColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPaymentVoucherNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.PaymentVoucherColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPaymentVoucherNull()
            Me(Me.tablerptReceipt.PaymentVoucherColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSignatureNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.SignatureColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSignatureNull()
            Me(Me.tablerptReceipt.SignatureColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSignTitleNull() As Boolean
            Return Me.IsNull(Me.tablerptReceipt.SignTitleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSignTitleNull()
            Me(Me.tablerptReceipt.SignTitleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TerminalrptSignRow
        Inherits Global.System.Data.DataRow

        Private tableTerminalrptSign As TerminalrptSignDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTerminalrptSign = CType(Me.Table, TerminalrptSignDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Title() As String
            Get
                Try
                    Return CType(Me(Me.tableTerminalrptSign.TitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title' in table 'TerminalrptSign' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTerminalrptSign.TitleColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Signature() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableTerminalrptSign.SignatureColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Signature' in table 'TerminalrptSign' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableTerminalrptSign.SignatureColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Title2() As String
            Get
                Try
                    Return CType(Me(Me.tableTerminalrptSign.Title2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title2' in table 'TerminalrptSign' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTerminalrptSign.Title2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Signature2() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableTerminalrptSign.Signature2Column), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Signature2' in table 'TerminalrptSign' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableTerminalrptSign.Signature2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Title3() As String
            Get
                Try
                    Return CType(Me(Me.tableTerminalrptSign.Title3Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Title3' in table 'TerminalrptSign' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTerminalrptSign.Title3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Signature3() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableTerminalrptSign.Signature3Column), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Signature3' in table 'TerminalrptSign' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableTerminalrptSign.Signature3Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTitleNull() As Boolean
            Return Me.IsNull(Me.tableTerminalrptSign.TitleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTitleNull()
            Me(Me.tableTerminalrptSign.TitleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSignatureNull() As Boolean
            Return Me.IsNull(Me.tableTerminalrptSign.SignatureColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSignatureNull()
            Me(Me.tableTerminalrptSign.SignatureColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTitle2Null() As Boolean
            Return Me.IsNull(Me.tableTerminalrptSign.Title2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTitle2Null()
            Me(Me.tableTerminalrptSign.Title2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSignature2Null() As Boolean
            Return Me.IsNull(Me.tableTerminalrptSign.Signature2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSignature2Null()
            Me(Me.tableTerminalrptSign.Signature2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTitle3Null() As Boolean
            Return Me.IsNull(Me.tableTerminalrptSign.Title3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTitle3Null()
            Me(Me.tableTerminalrptSign.Title3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSignature3Null() As Boolean
            Return Me.IsNull(Me.tableTerminalrptSign.Signature3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSignature3Null()
            Me(Me.tableTerminalrptSign.Signature3Column) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class rptPermitsRow
        Inherits Global.System.Data.DataRow

        Private tablerptPermits As rptPermitsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptPermits = CType(Me.Table, rptPermitsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.StudentIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.StudentIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.StudentNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.StudentNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PermitNo() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.PermitNoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PermitNo' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.PermitNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property [Class]() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.ClassColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Class' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.ClassColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Term() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.TermColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Term' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.TermColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.AcademicYearColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AcademicYear' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.AcademicYearColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Expiry() As Date
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.ExpiryColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expiry' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablerptPermits.ExpiryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Type() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.TypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StdPic() As Byte()
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.StdPicColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StdPic' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tablerptPermits.StdPicColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BoardingStatus() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.BoardingStatusColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BoardingStatus' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.BoardingStatusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentID2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.StudentID2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.StudentID2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StudentName2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.StudentName2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.StudentName2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property PermitNo2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.PermitNo2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PermitNo2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.PermitNo2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Class2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.Class2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Class2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.Class2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Term2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.Term2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Term2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.Term2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AcademicYear2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.AcademicYear2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AcademicYear2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.AcademicYear2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Expiry2() As Date
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.Expiry2Column), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expiry2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablerptPermits.Expiry2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BoardingStatus2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.BoardingStatus2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BoardingStatus2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.BoardingStatus2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Type2() As String
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.Type2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablerptPermits.Type2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property StdPic2() As Byte()
            Get
                Try
                    Return CType(Me(Me.tablerptPermits.StdPic2Column), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StdPic2' in table 'rptPermits' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tablerptPermits.StdPic2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.StudentIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptPermits.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.StudentNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptPermits.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPermitNoNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.PermitNoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPermitNoNull()
            Me(Me.tablerptPermits.PermitNoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsClassNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.ClassColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetClassNull()
            Me(Me.tablerptPermits.ClassColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTermNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.TermColumn)
        End Function

    End Class

End Class

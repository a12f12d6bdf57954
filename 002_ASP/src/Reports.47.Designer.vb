Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptSchoolInfoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
                Return Me.IsNull(Me.tablerptSchoolInfo.AddressColumn)
            End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
                Me(Me.tablerptSchoolInfo.AddressColumn) = Global.System.Convert.DBNull
            End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
                Return Me.IsNull(Me.tablerptSchoolInfo.EmailColumn)
            End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
                Me(Me.tablerptSchoolInfo.EmailColumn) = Global.System.Convert.DBNull
            End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneNoNull() As Boolean
                Return Me.IsNull(Me.tablerptSchoolInfo.PhoneNoColumn)
            End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneNoNull()
                Me(Me.tablerptSchoolInfo.PhoneNoColumn) = Global.System.Convert.DBNull
            End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLogoNull() As Boolean
                Return Me.IsNull(Me.tablerptSchoolInfo.LogoColumn)
            End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLogoNull()
                Me(Me.tablerptSchoolInfo.LogoColumn) = Global.System.Convert.DBNull
            End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptBibsByCollectionRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptBibsByCollection As rptBibsByCollectionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptBibsByCollection = CType(Me.Table,rptBibsByCollectionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                Return CType(Me(Me.tablerptBibsByCollection.TitleColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByCollection.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Author() As String
            Get
                Return CType(Me(Me.tablerptBibsByCollection.AuthorColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByCollection.AuthorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CallNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptBibsByCollection.CallNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CallNumber' in table 'rptBibsByCollection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBibsByCollection.CallNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MediaType() As String
            Get
                Return CType(Me(Me.tablerptBibsByCollection.MediaTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByCollection.MediaTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CollectionType() As String
            Get
                Return CType(Me(Me.tablerptBibsByCollection.CollectionTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByCollection.CollectionTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Copies() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptBibsByCollection.CopiesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Copies' in table 'rptBibsByCollection' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBibsByCollection.CopiesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDate() As Date
            Get
                Return CType(Me(Me.tablerptBibsByCollection.CreateDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptBibsByCollection.CreateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCallNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptBibsByCollection.CallNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCallNumberNull()
            Me(Me.tablerptBibsByCollection.CallNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCopiesNull() As Boolean
            Return Me.IsNull(Me.tablerptBibsByCollection.CopiesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCopiesNull()
            Me(Me.tablerptBibsByCollection.CopiesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptBibsByStatusRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptBibsByStatus As rptBibsByStatusDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptBibsByStatus = CType(Me.Table,rptBibsByStatusDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                Return CType(Me(Me.tablerptBibsByStatus.TitleColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByStatus.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Author() As String
            Get
                Return CType(Me(Me.tablerptBibsByStatus.AuthorColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByStatus.AuthorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CallNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptBibsByStatus.CallNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CallNumber' in table 'rptBibsByStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBibsByStatus.CallNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MediaType() As String
            Get
                Return CType(Me(Me.tablerptBibsByStatus.MediaTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByStatus.MediaTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CollectionType() As String
            Get
                Return CType(Me(Me.tablerptBibsByStatus.CollectionTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByStatus.CollectionTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptBibsByStatus.CreateDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDate' in table 'rptBibsByStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBibsByStatus.CreateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BarcodeNm() As String
            Get
                Return CType(Me(Me.tablerptBibsByStatus.BarcodeNmColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByStatus.BarcodeNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DueBackDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptBibsByStatus.DueBackDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DueBackDate' in table 'rptBibsByStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBibsByStatus.DueBackDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CardNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptBibsByStatus.CardNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardNumber' in table 'rptBibsByStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptBibsByStatus.CardNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As String
            Get
                Return CType(Me(Me.tablerptBibsByStatus.StatusColumn),String)
            End Get
            Set
                Me(Me.tablerptBibsByStatus.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCallNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptBibsByStatus.CallNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCallNumberNull()
            Me(Me.tablerptBibsByStatus.CallNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDateNull() As Boolean
            Return Me.IsNull(Me.tablerptBibsByStatus.CreateDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDateNull()
            Me(Me.tablerptBibsByStatus.CreateDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDueBackDateNull() As Boolean
            Return Me.IsNull(Me.tablerptBibsByStatus.DueBackDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDueBackDateNull()
            Me(Me.tablerptBibsByStatus.DueBackDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCardNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptBibsByStatus.CardNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCardNumberNull()
            Me(Me.tablerptBibsByStatus.CardNumberColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptCopiesRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptCopies As rptCopiesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptCopies = CType(Me.Table,rptCopiesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BibID() As String
            Get
                Return CType(Me(Me.tablerptCopies.BibIDColumn),String)
            End Get
            Set
                Me(Me.tablerptCopies.BibIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BarcodeNm() As String
            Get
                Return CType(Me(Me.tablerptCopies.BarcodeNmColumn),String)
            End Get
            Set
                Me(Me.tablerptCopies.BarcodeNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CopyID() As Integer
            Get
                Return CType(Me(Me.tablerptCopies.CopyIDColumn),Integer)
            End Get
            Set
                Me(Me.tablerptCopies.CopyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                Return CType(Me(Me.tablerptCopies.TitleColumn),String)
            End Get
            Set
                Me(Me.tablerptCopies.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CallNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptCopies.CallNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CallNumber' in table 'rptCopies' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptCopies.CallNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Author() As String
            Get
                Return CType(Me(Me.tablerptCopies.AuthorColumn),String)
            End Get
            Set
                Me(Me.tablerptCopies.AuthorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Return CType(Me(Me.tablerptCopies.DescriptionColumn),String)
            End Get
            Set
                Me(Me.tablerptCopies.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCallNumberNull() As Boolean
            Return Me.IsNull(Me.tablerptCopies.CallNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCallNumberNull()
            Me(Me.tablerptCopies.CallNumberColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptOverdueBibsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptOverdueBibs As rptOverdueBibsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptOverdueBibs = CType(Me.Table,rptOverdueBibsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Checkout() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptOverdueBibs.CheckoutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Checkout' in table 'rptOverdueBibs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptOverdueBibs.CheckoutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BarcodeNm() As String
            Get
                Return CType(Me(Me.tablerptOverdueBibs.BarcodeNmColumn),String)
            End Get
            Set
                Me(Me.tablerptOverdueBibs.BarcodeNmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DueDate() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptOverdueBibs.DueDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DueDate' in table 'rptOverdueBibs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptOverdueBibs.DueDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemberID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptOverdueBibs.MemberIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberID' in table 'rptOverdueBibs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptOverdueBibs.MemberIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MemberName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptOverdueBibs.MemberNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MemberName' in table 'rptOverdueBibs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptOverdueBibs.MemberNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Author() As String
            Get
                Return CType(Me(Me.tablerptOverdueBibs.AuthorColumn),String)
            End Get
            Set
                Me(Me.tablerptOverdueBibs.AuthorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Material() As String
            Get
                Return CType(Me(Me.tablerptOverdueBibs.MaterialColumn),String)
            End Get
            Set
                Me(Me.tablerptOverdueBibs.MaterialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                Return CType(Me(Me.tablerptOverdueBibs.TitleColumn),String)
            End Get
            Set
                Me(Me.tablerptOverdueBibs.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DaysLate() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptOverdueBibs.DaysLateColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DaysLate' in table 'rptOverdueBibs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptOverdueBibs.DaysLateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCheckoutNull() As Boolean
            Return Me.IsNull(Me.tablerptOverdueBibs.CheckoutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCheckoutNull()
            Me(Me.tablerptOverdueBibs.CheckoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDueDateNull() As Boolean
            Return Me.IsNull(Me.tablerptOverdueBibs.DueDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDueDateNull()
            Me(Me.tablerptOverdueBibs.DueDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemberIDNull() As Boolean
            Return Me.IsNull(Me.tablerptOverdueBibs.MemberIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemberIDNull()
            Me(Me.tablerptOverdueBibs.MemberIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMemberNameNull() As Boolean
            Return Me.IsNull(Me.tablerptOverdueBibs.MemberNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMemberNameNull()
            Me(Me.tablerptOverdueBibs.MemberNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDaysLateNull() As Boolean
            Return Me.IsNull(Me.tablerptOverdueBibs.DaysLateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDaysLateNull()
            Me(Me.tablerptOverdueBibs.DaysLateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptStudentDemoRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStudentDemo As rptStudentDemoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStudentDemo = CType(Me.Table,rptStudentDemoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptStudentDemo.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentDemo.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStudentDemo.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentDemo.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BirthDate() As Date
            Get
                Return CType(Me(Me.tablerptStudentDemo.BirthDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptStudentDemo.BirthDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property POB() As String
            Get
                Return CType(Me(Me.tablerptStudentDemo.POBColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentDemo.POBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PostAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.PostAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PostAddress' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.PostAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdmissionDate() As Date
            Get
                Return CType(Me(Me.tablerptStudentDemo.AdmissionDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptStudentDemo.AdmissionDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nationality() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.NationalityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nationality' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.NationalityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Return CType(Me(Me.tablerptStudentDemo.CityColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentDemo.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Guardian() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.GuardianColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Guardian' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.GuardianColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GuardType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.GuardTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GuardType' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.GuardTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Occupation() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.OccupationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Occupation' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.OccupationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WorkPhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.WorkPhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WorkPhone' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.WorkPhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HomePhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.HomePhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HomePhone' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.HomePhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GuardEmail() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.GuardEmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GuardEmail' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.GuardEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GuAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.GuAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GuAddress' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.GuAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AdmittedTo() As String
            Get
                Return CType(Me(Me.tablerptStudentDemo.AdmittedToColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentDemo.AdmittedToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Scholarship() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.ScholarshipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Scholarship' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.ScholarshipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Photo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.PhotoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Photo' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.PhotoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HealthStatus() As String
            Get
                Return CType(Me(Me.tablerptStudentDemo.HealthStatusColumn),String)
            End Get
            Set
                Me(Me.tablerptStudentDemo.HealthStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dormitory() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.DormitoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dormitory' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.DormitoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Graduated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablerptStudentDemo.GraduatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Graduated' in table 'rptStudentDemo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStudentDemo.GraduatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStudentDemo.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostAddressNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.PostAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostAddressNull()
            Me(Me.tablerptStudentDemo.PostAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationalityNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.NationalityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationalityNull()
            Me(Me.tablerptStudentDemo.NationalityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGuardianNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.GuardianColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGuardianNull()
            Me(Me.tablerptStudentDemo.GuardianColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGuardTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.GuardTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGuardTypeNull()
            Me(Me.tablerptStudentDemo.GuardTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOccupationNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.OccupationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOccupationNull()
            Me(Me.tablerptStudentDemo.OccupationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWorkPhoneNull() As Boolean
            Return Me.IsNull(Me.tablerptStudentDemo.WorkPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWorkPhoneNull()
            Me(Me.tablerptStudentDemo.WorkPhoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class

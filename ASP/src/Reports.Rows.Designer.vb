Option Strict Off
Option Explicit On

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptSchoolInfoRow
        Inherits Global.System.Data.DataRow

        Private tablerptSchoolInfo As rptSchoolInfoDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptSchoolInfo = CType(Me.Table,rptSchoolInfoDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Return CType(Me(Me.tablerptSchoolInfo.NameColumn),String)
            End Get
            Set
                Me(Me.tablerptSchoolInfo.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeadTeacher() As String
            Get
                Return CType(Me(Me.tablerptSchoolInfo.HeadTeacherColumn),String)
            End Get
            Set
                Me(Me.tablerptSchoolInfo.HeadTeacherColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptSchoolInfo.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'rptSchoolInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptSchoolInfo.AddressColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptSchoolInfo.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'rptSchoolInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptSchoolInfo.EmailColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptSchoolInfo.PhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneNo' in table 'rptSchoolInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptSchoolInfo.PhoneNoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Place() As String
            Get
                Return CType(Me(Me.tablerptSchoolInfo.PlaceColumn),String)
            End Get
            Set
                Me(Me.tablerptSchoolInfo.PlaceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Initials() As String
            Get
                Return CType(Me(Me.tablerptSchoolInfo.InitialsColumn),String)
            End Get
            Set
                Me(Me.tablerptSchoolInfo.InitialsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Logo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptSchoolInfo.LogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Logo' in table 'rptSchoolInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptSchoolInfo.LogoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Country() As String
            Get
                Return CType(Me(Me.tablerptSchoolInfo.CountryColumn),String)
            End Get
            Set
                Me(Me.tablerptSchoolInfo.CountryColumn) = value
            End Set
        End Property

    End Class
    
End Class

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

Partial Public Class Reports
	Inherits Global.System.Data.DataSet
	
	Partial Public Class rptStdScholarshipRow
		Inherits Global.System.Data.DataRow
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ClassName() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.ClassNameColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.ClassNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TermName() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.TermNameColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.TermNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property AcademicYear() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.AcademicYearColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.AcademicYearColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property DayBoarding() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.DayBoardingColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.DayBoardingColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property House() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.HouseColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.HouseColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Name() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.NameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.NameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TermID() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.TermIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.TermIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ClassID() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.ClassIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.ClassIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property YearID() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.YearIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.YearIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property SchoolID() As String
			Get
				Return CType(Me(Me.tablerptStdScholarship.SchoolIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdScholarship.SchoolIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ScholarshipID() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.ScholarshipIDColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'ScholarshipID' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.ScholarshipIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Sponsor() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.SponsorColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Sponsor' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.SponsorColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property SponsorAddress() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.SponsorAddressColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'SponsorAddress' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.SponsorAddressColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Descr() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdScholarship.DescrColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptStdScholarship' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdScholarship.DescrColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsStudentNameNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.StudentNameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetStudentNameNull()
			Me(Me.tablerptStdScholarship.StudentNameColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsDayBoardingNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.DayBoardingColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetDayBoardingNull()
			Me(Me.tablerptStdScholarship.DayBoardingColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsHouseNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.HouseColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetHouseNull()
			Me(Me.tablerptStdScholarship.HouseColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsNameNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.NameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetNameNull()
			Me(Me.tablerptStdScholarship.NameColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsScholarshipIDNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.ScholarshipIDColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetScholarshipIDNull()
			Me(Me.tablerptStdScholarship.ScholarshipIDColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsSponsorNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.SponsorColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetSponsorNull()
			Me(Me.tablerptStdScholarship.SponsorColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsSponsorAddressNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.SponsorAddressColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetSponsorAddressNull()
			Me(Me.tablerptStdScholarship.SponsorAddressColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsDescrNull() As Boolean
			Return Me.IsNull(Me.tablerptStdScholarship.DescrColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetDescrNull()
			Me(Me.tablerptStdScholarship.DescrColumn) = Global.System.Convert.DBNull
		End Sub
	End Class
	
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Public Class rptStdStatusRow
		Inherits Global.System.Data.DataRow
		
		Private tablerptStdStatus As rptStdStatusDataTable
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tablerptStdStatus = CType(Me.Table,rptStdStatusDataTable)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property StudentID() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.StudentIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.StudentIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property StudentName() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdStatus.StudentNameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdStatus' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdStatus.StudentNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Gender() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.GenderColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.GenderColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ClassName() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.ClassNameColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.ClassNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TermName() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.TermNameColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.TermNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property AcademicYear() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.AcademicYearColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.AcademicYearColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property DayBoarding() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdStatus.DayBoardingColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdStatus' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdStatus.DayBoardingColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property House() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdStatus.HouseColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'House' in table 'rptStdStatus' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdStatus.HouseColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Name() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdStatus.NameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdStatus' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdStatus.NameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TermID() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.TermIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.TermIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ClassID() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.ClassIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.ClassIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property YearID() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.YearIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.YearIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property SchoolID() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.SchoolIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.SchoolIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property EffectiveFrom() As Date
			Get
				Return CType(Me(Me.tablerptStdStatus.EffectiveFromColumn),Date)
			End Get
			Set
				Me(Me.tablerptStdStatus.EffectiveFromColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Expiry() As Date
			Get
				Try 
					Return CType(Me(Me.tablerptStdStatus.ExpiryColumn),Date)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Expiry' in table 'rptStdStatus' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdStatus.ExpiryColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Notes() As String
			Get
				Try 
					Return CType(Me(Me.tablerptStdStatus.NotesColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'rptStdStatus' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptStdStatus.NotesColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property StatusName() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.StatusNameColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.StatusNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property StatusID() As String
			Get
				Return CType(Me(Me.tablerptStdStatus.StatusIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdStatus.StatusIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsStudentNameNull() As Boolean
			Return Me.IsNull(Me.tablerptStdStatus.StudentNameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetStudentNameNull()
			Me(Me.tablerptStdStatus.StudentNameColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsDayBoardingNull() As Boolean
			Return Me.IsNull(Me.tablerptStdStatus.DayBoardingColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetDayBoardingNull()
			Me(Me.tablerptStdStatus.DayBoardingColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsHouseNull() As Boolean
			Return Me.IsNull(Me.tablerptStdStatus.HouseColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetHouseNull()
			Me(Me.tablerptStdStatus.HouseColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsNameNull() As Boolean
			Return Me.IsNull(Me.tablerptStdStatus.NameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetNameNull()
			Me(Me.tablerptStdStatus.NameColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsExpiryNull() As Boolean
			Return Me.IsNull(Me.tablerptStdStatus.ExpiryColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetExpiryNull()
			Me(Me.tablerptStdStatus.ExpiryColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsNotesNull() As Boolean
			Return Me.IsNull(Me.tablerptStdStatus.NotesColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetNotesNull()
			Me(Me.tablerptStdStatus.NotesColumn) = Global.System.Convert.DBNull
		End Sub
	End Class
	
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Public Class rptTeacherDemoRow
		Inherits Global.System.Data.DataRow
		
		Private tablerptTeacherDemo As rptTeacherDemoDataTable
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tablerptTeacherDemo = CType(Me.Table,rptTeacherDemoDataTable)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TeacherID() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.TeacherIDColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.TeacherIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TeacherName() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.TeacherNameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.TeacherNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Gender() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.GenderColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.GenderColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property PersonalID() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.PersonalIDColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'PersonalID' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.PersonalIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property JobTitle() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.JobTitleColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.JobTitleColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property HireDate() As Date
			Get
				Return CType(Me(Me.tablerptTeacherDemo.HireDateColumn),Date)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.HireDateColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property MaritalStatus() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.MaritalStatusColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.MaritalStatusColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Residence() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.ResidenceColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.ResidenceColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property PostAddress() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.PostAddressColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'PostAddress' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.PostAddressColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Email() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.EmailColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.EmailColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property HealthStatus() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.HealthStatusColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.HealthStatusColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Nationality() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.NationalityColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Nationality' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.NationalityColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Photo() As Byte()
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.PhotoColumn),Byte())
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Photo' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.PhotoColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Status() As String
			Get
				Return CType(Me(Me.tablerptTeacherDemo.StatusColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherDemo.StatusColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Religion() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.ReligionColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Religion' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.ReligionColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Phone() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherDemo.PhoneColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'Phone' in table 'rptTeacherDemo' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherDemo.PhoneColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsTeacherNameNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.TeacherNameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetTeacherNameNull()
			Me(Me.tablerptTeacherDemo.TeacherNameColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsPersonalIDNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.PersonalIDColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetPersonalIDNull()
			Me(Me.tablerptTeacherDemo.PersonalIDColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsPostAddressNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.PostAddressColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetPostAddressNull()
			Me(Me.tablerptTeacherDemo.PostAddressColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsEmailNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.EmailColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetEmailNull()
			Me(Me.tablerptTeacherDemo.EmailColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsNationalityNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.NationalityColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetNationalityNull()
			Me(Me.tablerptTeacherDemo.NationalityColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsPhotoNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.PhotoColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetPhotoNull()
			Me(Me.tablerptTeacherDemo.PhotoColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsReligionNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.ReligionColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetReligionNull()
			Me(Me.tablerptTeacherDemo.ReligionColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsPhoneNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherDemo.PhoneColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetPhoneNull()
			Me(Me.tablerptTeacherDemo.PhoneColumn) = Global.System.Convert.DBNull
		End Sub
	End Class
	
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Public Class rptTeacherSubjectsRow
		Inherits Global.System.Data.DataRow
		
		Private tablerptTeacherSubjects As rptTeacherSubjectsDataTable
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tablerptTeacherSubjects = CType(Me.Table,rptTeacherSubjectsDataTable)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TeacherID() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.TeacherIDColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.TeacherIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property SubjectID() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.SubjectIDColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.SubjectIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property SubjectName() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherSubjects.SubjectNameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'SubjectName' in table 'rptTeacherSubjects' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.SubjectNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ClassID() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.ClassIDColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.ClassIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property ClassName() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.ClassNameColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.ClassNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property TeacherName() As String
			Get
				Try 
					Return CType(Me(Me.tablerptTeacherSubjects.TeacherNameColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("The value for column 'TeacherName' in table 'rptTeacherSubjects' is DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.TeacherNameColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property YearID() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.YearIDColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.YearIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property AcademicYear() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.AcademicYearColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.AcademicYearColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property SchoolID() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.SchoolIDColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.SchoolIDColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property Gender() As String
			Get
				Return CType(Me(Me.tablerptTeacherSubjects.GenderColumn),String)
			End Get
			Set
				Me(Me.tablerptTeacherSubjects.GenderColumn) = value
			End Set
		End Property
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsSubjectNameNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherSubjects.SubjectNameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetSubjectNameNull()
			Me(Me.tablerptTeacherSubjects.SubjectNameColumn) = Global.System.Convert.DBNull
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Function IsTeacherNameNull() As Boolean
			Return Me.IsNull(Me.tablerptTeacherSubjects.TeacherNameColumn)
		End Function
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Sub SetTeacherNameNull()
			Me(Me.tablerptTeacherSubjects.TeacherNameColumn) = Global.System.Convert.DBNull
		End Sub
	End Class
	
	'''<summary>
	'''Represents strongly named DataRow class.
	'''</summary>
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
	Partial Public Class rptStdTerminalRptDetailsRow
		Inherits Global.System.Data.DataRow
		
		Private tablerptStdTerminalRptDetails As rptStdTerminalRptDetailsDataTable
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
			MyBase.New(rb)
			Me.tablerptStdTerminalRptDetails = CType(Me.Table,rptStdTerminalRptDetailsDataTable)
		End Sub
		
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
		Public Property StudentID() As String
			Get
				Return CType(Me(Me.tablerptStdTerminalRptDetails.StudentIDColumn),String)
			End Get
			Set
				Me(Me.tablerptStdTerminalRptDetails.StudentIDColumn) = value
			End Set
		End Property
		
	End Class
	
End Class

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

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptTermPaymentsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NationalIDCardNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.NationalIDCardNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NationalIDCardNo' in table 'rptTermPayments' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.NationalIDCardNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Religion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.ReligionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Religion' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.ReligionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denomination() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.DenominationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Denomination' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.DenominationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaritalStatus() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.MaritalStatusColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.MaritalStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DOA() As Date
            Get
                Return CType(Me(Me.tablerptTermPayments.DOAColumn),Date)
            End Get
            Set
                Me(Me.tablerptTermPayments.DOAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HealthStatus() As String
            Get
                Return CType(Me(Me.tablerptTermPayments.HealthStatusColumn),String)
            End Get
            Set
                Me(Me.tablerptTermPayments.HealthStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DormID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.DormIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DormID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.DormIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.HouseIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.HouseIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProgramID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.ProgramIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProgramID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.ProgramIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GuardianID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.GuardianIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GuardianID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.GuardianIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CountryID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.CountryIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CountryID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.CountryIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LanguageID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.LanguageIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LanguageID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.LanguageIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EmergencyID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.EmergencyIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmergencyID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.EmergencyIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CityID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.CityIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CityID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.CityIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PlacementTest() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.PlacementTestColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PlacementTest' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.PlacementTestColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrevSch() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.PrevSchColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrevSch' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.PrevSchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PrevClass() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.PrevClassColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PrevClass' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.PrevClassColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstTermID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.FirstTermIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstTermID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.FirstTermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirstClassID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.FirstClassIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirstClassID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.FirstClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScholarshipID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.ScholarshipIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScholarshipID' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.ScholarshipIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Image() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.ImageColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Image' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.ImageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ContentType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.ContentTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContentType' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.ContentTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Graduated() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.GraduatedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Graduated' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.GraduatedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GradDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.GradDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GradDate' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.GradDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.CreateDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDate' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.CreateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermPayments.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptTermPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermPayments.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptTermPayments.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCashierIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.CashierIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCashierIDNull()
            Me(Me.tablerptTermPayments.CashierIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOtherNameNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.OtherNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOtherNameNull()
            Me(Me.tablerptTermPayments.OtherNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPostAddressNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.PostAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPostAddressNull()
            Me(Me.tablerptTermPayments.PostAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablerptTermPayments.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.PhoneNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneNoNull()
            Me(Me.tablerptTermPayments.PhoneNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPassportNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.PassportNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPassportNoNull()
            Me(Me.tablerptTermPayments.PassportNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationalIDCardNoNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.NationalIDCardNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationalIDCardNoNull()
            Me(Me.tablerptTermPayments.NationalIDCardNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReligionNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.ReligionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReligionNull()
            Me(Me.tablerptTermPayments.ReligionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDenominationNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.DenominationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDenominationNull()
            Me(Me.tablerptTermPayments.DenominationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDormIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.DormIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDormIDNull()
            Me(Me.tablerptTermPayments.DormIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.HouseIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseIDNull()
            Me(Me.tablerptTermPayments.HouseIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProgramIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.ProgramIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProgramIDNull()
            Me(Me.tablerptTermPayments.ProgramIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGuardianIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.GuardianIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGuardianIDNull()
            Me(Me.tablerptTermPayments.GuardianIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCountryIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.CountryIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCountryIDNull()
            Me(Me.tablerptTermPayments.CountryIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLanguageIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.LanguageIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLanguageIDNull()
            Me(Me.tablerptTermPayments.LanguageIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmergencyIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.EmergencyIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmergencyIDNull()
            Me(Me.tablerptTermPayments.EmergencyIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.CityIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityIDNull()
            Me(Me.tablerptTermPayments.CityIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlacementTestNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.PlacementTestColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlacementTestNull()
            Me(Me.tablerptTermPayments.PlacementTestColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNotesNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.NotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNotesNull()
            Me(Me.tablerptTermPayments.NotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrevSchNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.PrevSchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrevSchNull()
            Me(Me.tablerptTermPayments.PrevSchColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrevClassNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.PrevClassColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrevClassNull()
            Me(Me.tablerptTermPayments.PrevClassColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstTermIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.FirstTermIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstTermIDNull()
            Me(Me.tablerptTermPayments.FirstTermIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirstClassIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.FirstClassIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirstClassIDNull()
            Me(Me.tablerptTermPayments.FirstClassIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScholarshipIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.ScholarshipIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScholarshipIDNull()
            Me(Me.tablerptTermPayments.ScholarshipIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsImageNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.ImageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetImageNull()
            Me(Me.tablerptTermPayments.ImageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsContentTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.ContentTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetContentTypeNull()
            Me(Me.tablerptTermPayments.ContentTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGraduatedNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.GraduatedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGraduatedNull()
            Me(Me.tablerptTermPayments.GraduatedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGradDateNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.GradDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGradDateNull()
            Me(Me.tablerptTermPayments.GradDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDateNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.CreateDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDateNull()
            Me(Me.tablerptTermPayments.CreateDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptTermPayments.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptTermPayments.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class getClassFeesRow
        Inherits Global.System.Data.DataRow
        
        Private tablegetClassFees As getClassFeesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablegetClassFees = CType(Me.Table,getClassFeesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FeesItemID() As String
            Get
                Return CType(Me(Me.tablegetClassFees.FeesItemIDColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.FeesItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablegetClassFees.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Boarding() As Boolean
            Get
                Return CType(Me(Me.tablegetClassFees.BoardingColumn),Boolean)
            End Get
            Set
                Me(Me.tablegetClassFees.BoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablegetClassFees.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablegetClassFees.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablegetClassFees.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablegetClassFees.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablegetClassFees.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablegetClassFees.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablegetClassFees.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablegetClassFees.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablegetClassFees.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Info() As String
            Get
                Try 
                    Return CType(Me(Me.tablegetClassFees.InfoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Info' in table 'getClassFees' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetClassFees.InfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BeginDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablegetClassFees.BeginDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BeginDate' in table 'getClassFees' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetClassFees.BeginDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInfoNull() As Boolean
            Return Me.IsNull(Me.tablegetClassFees.InfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInfoNull()
            Me(Me.tablegetClassFees.InfoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBeginDateNull() As Boolean
            Return Me.IsNull(Me.tablegetClassFees.BeginDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBeginDateNull()
            Me(Me.tablegetClassFees.BeginDateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class getAddFeesRow
        Inherits Global.System.Data.DataRow
        
        Private tablegetAddFees As getAddFeesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablegetAddFees = CType(Me.Table,getAddFeesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Return CType(Me(Me.tablegetAddFees.ItemNameColumn),String)
            End Get
            Set
                Me(Me.tablegetAddFees.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablegetAddFees.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablegetAddFees.AmountColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class getStudentScholarshipRow
        Inherits Global.System.Data.DataRow
        
        Private tablegetStudentScholarship As getStudentScholarshipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablegetStudentScholarship = CType(Me.Table,getStudentScholarshipDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablegetStudentScholarship.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablegetStudentScholarship.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablegetStudentScholarship.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'getStudentScholarship' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetStudentScholarship.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScholarshipName() As String
            Get
                Return CType(Me(Me.tablegetStudentScholarship.ScholarshipNameColumn),String)
            End Get
            Set
                Me(Me.tablegetStudentScholarship.ScholarshipNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sponsor() As String
            Get
                Try 
                    Return CType(Me(Me.tablegetStudentScholarship.SponsorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sponsor' in table 'getStudentScholarship' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetStudentScholarship.SponsorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablegetStudentScholarship.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'getStudentScholarship' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablegetStudentScholarship.PercentageColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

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

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptExpensesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InvoiceNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptExpenses.InvoiceNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceNo' in table 'rptExpenses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptExpenses.InvoiceNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashierID() As String
            Get
                Return CType(Me(Me.tablerptExpenses.CashierIDColumn),String)
            End Get
            Set
                Me(Me.tablerptExpenses.CashierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExpenseDate() As Date
            Get
                Return CType(Me(Me.tablerptExpenses.ExpenseDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptExpenses.ExpenseDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptExpenses.DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptExpenses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptExpenses.DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ExpenseType() As String
            Get
                Return CType(Me(Me.tablerptExpenses.ExpenseTypeColumn),String)
            End Get
            Set
                Me(Me.tablerptExpenses.ExpenseTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptExpenses.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptExpenses.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptExpenses.DateFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFrom' in table 'rptExpenses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptExpenses.DateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptExpenses.DateToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTo' in table 'rptExpenses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptExpenses.DateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInvoiceNoNull() As Boolean
            Return Me.IsNull(Me.tablerptExpenses.InvoiceNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInvoiceNoNull()
            Me(Me.tablerptExpenses.InvoiceNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablerptExpenses.DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrNull()
            Me(Me.tablerptExpenses.DescrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tablerptExpenses.DateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFromNull()
            Me(Me.tablerptExpenses.DateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tablerptExpenses.DateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateToNull()
            Me(Me.tablerptExpenses.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptFinSignatureRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptFinSignature As rptFinSignatureDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptFinSignature = CType(Me.Table,rptFinSignatureDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Title() As String
            Get
                Return CType(Me(Me.tablerptFinSignature.TitleColumn),String)
            End Get
            Set
                Me(Me.tablerptFinSignature.TitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Signature() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablerptFinSignature.SignatureColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Signature' in table 'rptFinSignature' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFinSignature.SignatureColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptFinSignature.DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Descr' in table 'rptFinSignature' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptFinSignature.DescrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSignatureNull() As Boolean
            Return Me.IsNull(Me.tablerptFinSignature.SignatureColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSignatureNull()
            Me(Me.tablerptFinSignature.SignatureColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tablerptFinSignature.DescrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescrNull()
            Me(Me.tablerptFinSignature.DescrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptAllFeesPaymentsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptAllFeesPayments As rptAllFeesPaymentsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptAllFeesPayments = CType(Me.Table,rptAllFeesPaymentsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptAllFeesPayments' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptAllFeesPayments' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.AmountColumn),Double)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptAllFeesPayments' is DBNull.", _ 
                            e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.PaymentDateColumn),Date)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptAllFeesPayments' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankName() As String
            Get
                Return CType(Me(Me.tablerptAllFeesPayments.BankNameColumn),String)
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.BankNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentVoucher() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.PaymentVoucherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentVoucher' in table 'rptAllFeesPayments' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.PaymentVoucherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.DateFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateFrom' in table 'rptAllFeesPayments' is DBNull.",  _ 
                            e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.DateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateTo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptAllFeesPayments.DateToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateTo' in table 'rptAllFeesPayments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptAllFeesPayments.DateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptAllFeesPayments.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptAllFeesPayments.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReceiptNoNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.ReceiptNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReceiptNoNull()
            Me(Me.tablerptAllFeesPayments.ReceiptNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptAllFeesPayments.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentVoucherNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.PaymentVoucherColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentVoucherNull()
            Me(Me.tablerptAllFeesPayments.PaymentVoucherColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateFromNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.DateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateFromNull()
            Me(Me.tablerptAllFeesPayments.DateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDateToNull() As Boolean
            Return Me.IsNull(Me.tablerptAllFeesPayments.DateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDateToNull()
            Me(Me.tablerptAllFeesPayments.DateToColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStdDormRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStdDorm As rptStdDormDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStdDorm = CType(Me.Table,rptStdDormDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDorm.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptStdDorm' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDorm.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDorm.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptStdDorm' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDorm.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DayBoarding() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDorm.DayBoardingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DayBoarding' in table 'rptStdDorm' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDorm.DayBoardingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dormitory() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDorm.DormitoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dormitory' in table 'rptStdDorm' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDorm.DormitoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDorm.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'rptStdDorm' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDorm.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property YearID() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.YearIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.YearIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptStdDorm.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptStdDorm.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStdDorm.HouseIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseID' in table 'rptStdDorm' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStdDorm.HouseIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDorm.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptStdDorm.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDorm.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptStdDorm.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDayBoardingNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDorm.DayBoardingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDayBoardingNull()
            Me(Me.tablerptStdDorm.DayBoardingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDormitoryNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDorm.DormitoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDormitoryNull()
            Me(Me.tablerptStdDorm.DormitoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDorm.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablerptStdDorm.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseIDNull() As Boolean
            Return Me.IsNull(Me.tablerptStdDorm.HouseIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseIDNull()
            Me(Me.tablerptStdDorm.HouseIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptGuardAddressRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptGuardAddress As rptGuardAddressDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptGuardAddress = CType(Me.Table,rptGuardAddressDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Return CType(Me(Me.tablerptGuardAddress.StudentIDColumn),String)
            End Get
            Set
                Me(Me.tablerptGuardAddress.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Return CType(Me(Me.tablerptGuardAddress.SchoolIDColumn),String)
            End Get
            Set
                Me(Me.tablerptGuardAddress.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGuardAddress.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptGuardAddress' is DBNull.",  _ 
                            e)
                End Try
            End Get
            Set
                Me(Me.tablerptGuardAddress.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Guardian() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGuardAddress.GuardianColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Guardian' in table 'rptGuardAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGuardAddress.GuardianColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGuardAddress.AddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Address' in table 'rptGuardAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGuardAddress.AddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HomePhone() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGuardAddress.HomePhoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HomePhone' in table 'rptGuardAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGuardAddress.HomePhoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptGuardAddress.ClassNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassName' in table 'rptGuardAddress' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptGuardAddress.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentNameNull() As Boolean
            Return Me.IsNull(Me.tablerptGuardAddress.StudentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentNameNull()
            Me(Me.tablerptGuardAddress.StudentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGuardianNull() As Boolean
            Return Me.IsNull(Me.tablerptGuardAddress.GuardianColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGuardianNull()
            Me(Me.tablerptGuardAddress.GuardianColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tablerptGuardAddress.AddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddressNull()
            Me(Me.tablerptGuardAddress.AddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHomePhoneNull() As Boolean
            Return Me.IsNull(Me.tablerptGuardAddress.HomePhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHomePhoneNull()
            Me(Me.tablerptGuardAddress.HomePhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassNameNull() As Boolean
            Return Me.IsNull(Me.tablerptGuardAddress.ClassNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassNameNull()
            Me(Me.tablerptGuardAddress.ClassNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptClassPerformRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptClassPerform As rptClassPerformDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptClassPerform = CType(Me.Table,rptClassPerformDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassPerform.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptClassPerform' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassPerform.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.TermIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassID() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.ClassIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.ClassIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectID() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.SubjectIDColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.SubjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassPerform.SubjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubjectName' in table 'rptClassPerform' is DBNull.",  _ 
                            e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassPerform.SubjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptClassPerform.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptClassPerform' is DBNull.",  _ 
                            e)
                End Try
            End Get
            Set
                Me(Me.tablerptClassPerform.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalMarks() As Double
            Get
                Return CType(Me(Me.tablerptClassPerform.TotalMarksColumn),Double)
            End Get
            Set
                Me(Me.tablerptClassPerform.TotalMarksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Grade() As String
            Get
                Return CType(Me(Me.tablerptClassPerform.GradeColumn),String)
            End Get
            Set
                Me(Me.tablerptClassPerform.GradeColumn) = value
            End Set
        End Property
    End Class
    
End Class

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

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptNonTeachStaffRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTeacherNameNull()
            Me(Me.tablerptNonTeachStaff.TeacherNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tablerptNonTeachStaff.PhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhoneNull()
            Me(Me.tablerptNonTeachStaff.PhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tablerptNonTeachStaff.EmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEmailNull()
            Me(Me.tablerptNonTeachStaff.EmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPositionNull() As Boolean
            Return Me.IsNull(Me.tablerptNonTeachStaff.PositionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPositionNull()
            Me(Me.tablerptNonTeachStaff.PositionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReligionNull() As Boolean
            Return Me.IsNull(Me.tablerptNonTeachStaff.ReligionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReligionNull()
            Me(Me.tablerptNonTeachStaff.ReligionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexAllRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexAll As rptStatSexAllDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexAll = CType(Me.Table,rptStatSexAllDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexAll.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexAll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexAll.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexAll.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexAll.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexAll.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexAll.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Female() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexAll.FemaleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Female' in table 'rptStatSexAll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexAll.FemaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Male() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexAll.MaleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Male' in table 'rptStatSexAll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexAll.MaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FPercent() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexAll.FPercentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FPercent' in table 'rptStatSexAll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexAll.FPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MPercent() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexAll.MPercentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MPercent' in table 'rptStatSexAll' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexAll.MPercentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexAll.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexAll.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFemaleNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexAll.FemaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFemaleNull()
            Me(Me.tablerptStatSexAll.FemaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaleNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexAll.MaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaleNull()
            Me(Me.tablerptStatSexAll.MaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFPercentNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexAll.FPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFPercentNull()
            Me(Me.tablerptStatSexAll.FPercentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMPercentNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexAll.MPercentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMPercentNull()
            Me(Me.tablerptStatSexAll.MPercentColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexCitiesRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexCities As rptStatSexCitiesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexCities = CType(Me.Table,rptStatSexCitiesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexCities.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexCities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexCities.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property City() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexCities.CityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'City' in table 'rptStatSexCities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexCities.CityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexCities.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexCities.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexCities.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexCities.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexCities.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexCities.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexCities.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexCities' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexCities.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexCities.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexCities.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexCities.CityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCityNull()
            Me(Me.tablerptStatSexCities.CityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexCities.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexCities.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexClassCategoryRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexClassCategory As rptStatSexClassCategoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexClassCategory = CType(Me.Table,rptStatSexClassCategoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClassCategory.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexClassCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClassCategory.ClassGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassGroup' in table 'rptStatSexClassCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.ClassGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassCategory() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassCategory.ClassCategoryColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.ClassCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassCategory.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassCategory.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassCategory.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClassCategory.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexClassCategory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClassCategory.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClassCategory.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexClassCategory.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassGroupNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClassCategory.ClassGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassGroupNull()
            Me(Me.tablerptStatSexClassCategory.ClassGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClassCategory.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexClassCategory.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexClassesRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexClasses As rptStatSexClassesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexClasses = CType(Me.Table,rptStatSexClassesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClasses.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexClasses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClasses.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassCategory() As String
            Get
                Return CType(Me(Me.tablerptStatSexClasses.ClassCategoryColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClasses.ClassCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassName() As String
            Get
                Return CType(Me(Me.tablerptStatSexClasses.ClassNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClasses.ClassNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexClasses.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClasses.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexClasses.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClasses.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexClasses.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClasses.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClasses.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexClasses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClasses.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClasses.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexClasses.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClasses.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexClasses.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexClassGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexClassGroups As rptStatSexClassGroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexClassGroups = CType(Me.Table,rptStatSexClassGroupsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClassGroups.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexClassGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClassGroups.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClassGroup() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClassGroups.ClassGroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClassGroup' in table 'rptStatSexClassGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClassGroups.ClassGroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassGroups.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassGroups.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassGroups.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassGroups.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexClassGroups.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexClassGroups.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexClassGroups.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexClassGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexClassGroups.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClassGroups.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexClassGroups.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClassGroupNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClassGroups.ClassGroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClassGroupNull()
            Me(Me.tablerptStatSexClassGroups.ClassGroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexClassGroups.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexClassGroups.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexDenominationRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexDenomination As rptStatSexDenominationDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexDenomination = CType(Me.Table,rptStatSexDenominationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDenomination.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDenomination.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Denomination() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDenomination.DenominationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Denomination' in table 'rptStatSexDenomination' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDenomination.DenominationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexDenomination.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDenomination.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexDenomination.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDenomination.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexDenomination.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDenomination.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDenomination.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexDenomination' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDenomination.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDenomination.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexDenomination.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDenominationNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDenomination.DenominationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDenominationNull()
            Me(Me.tablerptStatSexDenomination.DenominationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDenomination.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexDenomination.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexDisabilityRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexDisability As rptStatSexDisabilityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexDisability = CType(Me.Table,rptStatSexDisabilityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDisability.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexDisability' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDisability.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Disability() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDisability.DisabilityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disability' in table 'rptStatSexDisability' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDisability.DisabilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexDisability.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDisability.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexDisability.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDisability.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexDisability.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDisability.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDisability.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexDisability' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDisability.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDisability.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexDisability.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisabilityNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDisability.DisabilityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisabilityNull()
            Me(Me.tablerptStatSexDisability.DisabilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDisability.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexDisability.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptStatSexDormitoryRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexDormitory As rptStatSexDormitoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexDormitory = CType(Me.Table,rptStatSexDormitoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDormitory.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexDormitory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDormitory.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DormName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDormitory.DormNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DormName' in table 'rptStatSexDormitory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDormitory.DormNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptStatSexDormitoryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexDormitory.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDormitory.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexDormitory.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDormitory.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexDormitory.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexDormitory.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexDormitory.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexDormitory' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexDormitory.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDormitory.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexDormitory.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDormNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDormitory.DormNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDormNameNull()
            Me(Me.tablerptStatSexDormitory.DormNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexDormitory.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexDormitory.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexNationalityRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexNationality As rptStatSexNationalityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexNationality = CType(Me.Table,rptStatSexNationalityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexNationality.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexNationality' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexNationality.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nationality() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexNationality.NationalityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nationality' in table 'rptStatSexNationality' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexNationality.NationalityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexNationality.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexNationality.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexNationality.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexNationality.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexNationality.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexNationality.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexNationality.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexNationality' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexNationality.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexNationality.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexNationality.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNationalityNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexNationality.NationalityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNationalityNull()
            Me(Me.tablerptStatSexNationality.NationalityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexNationality.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexNationality.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexProgramRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexProgram As rptStatSexProgramDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexProgram = CType(Me.Table,rptStatSexProgramDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexProgram.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexProgram' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexProgram.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProgramName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexProgram.ProgramNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProgramName' in table 'rptStatSexProgram' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexProgram.ProgramNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexProgram.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexProgram.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexProgram.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexProgram.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexProgram.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexProgram.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexProgram.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexProgram' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexProgram.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexProgram.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexProgram.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProgramNameNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexProgram.ProgramNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProgramNameNull()
            Me(Me.tablerptStatSexProgram.ProgramNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexProgram.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexProgram.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexReligionRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexReligion As rptStatSexReligionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexReligion = CType(Me.Table,rptStatSexReligionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexReligion.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexReligion' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexReligion.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Religion() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexReligion.ReligionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Religion' in table 'rptStatSexReligion' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexReligion.ReligionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexReligion.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexReligion.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexReligion.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexReligion.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexReligion.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexReligion.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexReligion.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexReligion' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexReligion.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexReligion.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexReligion.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReligionNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexReligion.ReligionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReligionNull()
            Me(Me.tablerptStatSexReligion.ReligionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexReligion.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexReligion.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexResStatusRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexResStatus As rptStatSexResStatusDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexResStatus = CType(Me.Table,rptStatSexResStatusDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexResStatus.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexResStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexResStatus.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ResStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexResStatus.ResStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ResStatus' in table 'rptStatSexResStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexResStatus.ResStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexResStatus.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexResStatus.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexResStatus.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexResStatus.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexResStatus.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexResStatus.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexResStatus.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexResStatus' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexResStatus.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexResStatus.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexResStatus.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResStatusNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexResStatus.ResStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResStatusNull()
            Me(Me.tablerptStatSexResStatus.ResStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexResStatus.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexResStatus.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class rptStatSexScholarshipRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptStatSexScholarship As rptStatSexScholarshipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptStatSexScholarship = CType(Me.Table,rptStatSexScholarshipDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexScholarship.TotalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total' in table 'rptStatSexScholarship' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexScholarship.TotalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Scholarship() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexScholarship.ScholarshipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Scholarship' in table 'rptStatSexScholarship' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexScholarship.ScholarshipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermName() As String
            Get
                Return CType(Me(Me.tablerptStatSexScholarship.TermNameColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexScholarship.TermNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AcademicYear() As String
            Get
                Return CType(Me(Me.tablerptStatSexScholarship.AcademicYearColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexScholarship.AcademicYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Gender() As String
            Get
                Return CType(Me(Me.tablerptStatSexScholarship.GenderColumn),String)
            End Get
            Set
                Me(Me.tablerptStatSexScholarship.GenderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Percentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablerptStatSexScholarship.PercentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Percentage' in table 'rptStatSexScholarship' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptStatSexScholarship.PercentageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexScholarship.TotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalNull()
            Me(Me.tablerptStatSexScholarship.TotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScholarshipNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexScholarship.ScholarshipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScholarshipNull()
            Me(Me.tablerptStatSexScholarship.ScholarshipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentageNull() As Boolean
            Return Me.IsNull(Me.tablerptStatSexScholarship.PercentageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentageNull()
            Me(Me.tablerptStatSexScholarship.PercentageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptTermFundPaysRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptTermFundPays As rptTermFundPaysDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptTermFundPays = CType(Me.Table,rptTermFundPaysDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.PaymentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentID' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.PaymentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.StudentIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentID' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.StudentIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchoolID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.SchoolIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SchoolID' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.SchoolIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TermID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.TermIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TermID' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.TermIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payee() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.PayeeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payee' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.PayeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentAs() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.PaymentAsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentAs' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.PaymentAsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentType() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.PaymentTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentType' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.PaymentTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.PaymentDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentDate' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.PaymentDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReceiptNo() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.ReceiptNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReceiptNo' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.ReceiptNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CashierID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.CashierIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CashierID' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.CashierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Balance() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.BalanceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Balance' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.BalanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BankID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.BankIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BankID' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.BankIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PaymentVoucher() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.PaymentVoucherColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentVoucher' in table 'rptTermFundPays' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.PaymentVoucherColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StudentName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptTermFundPays.StudentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StudentName' in table 'rptTermFundPays' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptTermFundPays.StudentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.PaymentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentIDNull()
            Me(Me.tablerptTermFundPays.PaymentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.StudentIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentIDNull()
            Me(Me.tablerptTermFundPays.StudentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSchoolIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.SchoolIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSchoolIDNull()
            Me(Me.tablerptTermFundPays.SchoolIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTermIDNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.TermIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermIDNull()
            Me(Me.tablerptTermFundPays.TermIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tablerptTermFundPays.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPayeeNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.PayeeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPayeeNull()
            Me(Me.tablerptTermFundPays.PayeeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentAsNull() As Boolean
            Return Me.IsNull(Me.tablerptTermFundPays.PaymentAsColumn)
        End Function
        
    End Class
    
End Class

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

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptPermitsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTermNull()
            Me(Me.tablerptPermits.TermColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAcademicYearNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.AcademicYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAcademicYearNull()
            Me(Me.tablerptPermits.AcademicYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpiryNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.ExpiryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpiryNull()
            Me(Me.tablerptPermits.ExpiryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tablerptPermits.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStdPicNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.StdPicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStdPicNull()
            Me(Me.tablerptPermits.StdPicColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBoardingStatusNull() As Boolean
            Return Me.IsNull(Me.tablerptPermits.BoardingStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBoardingStatusNull()
            Me(Me.tablerptPermits.BoardingStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentID2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.StudentID2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentID2Null()
            Me(Me.tablerptPermits.StudentID2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStudentName2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.StudentName2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStudentName2Null()
            Me(Me.tablerptPermits.StudentName2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPermitNo2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.PermitNo2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPermitNo2Null()
            Me(Me.tablerptPermits.PermitNo2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsClass2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.Class2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClass2Null()
            Me(Me.tablerptPermits.Class2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTerm2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.Term2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTerm2Null()
            Me(Me.tablerptPermits.Term2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAcademicYear2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.AcademicYear2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAcademicYear2Null()
            Me(Me.tablerptPermits.AcademicYear2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpiry2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.Expiry2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpiry2Null()
            Me(Me.tablerptPermits.Expiry2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBoardingStatus2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.BoardingStatus2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBoardingStatus2Null()
            Me(Me.tablerptPermits.BoardingStatus2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsType2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.Type2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetType2Null()
            Me(Me.tablerptPermits.Type2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStdPic2Null() As Boolean
            Return Me.IsNull(Me.tablerptPermits.StdPic2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStdPic2Null()
            Me(Me.tablerptPermits.StdPic2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class rptItemizedDataRow
        Inherits Global.System.Data.DataRow
        
        Private tablerptItemizedData As rptItemizedDataDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablerptItemizedData = CType(Me.Table,rptItemizedDataDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FeesItemID() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptItemizedData.FeesItemIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FeesItemID' in table 'rptItemizedData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptItemizedData.FeesItemIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tablerptItemizedData.ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemName' in table 'rptItemizedData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptItemizedData.ItemNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptItemizedData.AmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'rptItemizedData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptItemizedData.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Paid() As Double
            Get
                Try 
                    Return CType(Me(Me.tablerptItemizedData.PaidColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Paid' in table 'rptItemizedData' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablerptItemizedData.PaidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFeesItemIDNull() As Boolean
            Return Me.IsNull(Me.tablerptItemizedData.FeesItemIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFeesItemIDNull()
            Me(Me.tablerptItemizedData.FeesItemIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemNameNull() As Boolean
            Return Me.IsNull(Me.tablerptItemizedData.ItemNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemNameNull()
            Me(Me.tablerptItemizedData.ItemNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tablerptItemizedData.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tablerptItemizedData.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaidNull() As Boolean
            Return Me.IsNull(Me.tablerptItemizedData.PaidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaidNull()
            Me(Me.tablerptItemizedData.PaidColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class

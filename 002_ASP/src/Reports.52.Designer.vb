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

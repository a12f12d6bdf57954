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

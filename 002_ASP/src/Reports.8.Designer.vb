Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptStudentDemoDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptStudentDemoRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HomePhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHomePhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GuardEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGuardEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GuAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGuAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdmittedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdmittedTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScholarshipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScholarship
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhotoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HealthStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHealthStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DormitoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDormitory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GraduatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGraduated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptStudentDemoRow
            Get
                Return CType(Me.Rows(index),rptStudentDemoRow)
            End Get
        End Property
        
        Public Event rptStudentDemoRowChanging As rptStudentDemoRowChangeEventHandler
        
        Public Event rptStudentDemoRowChanged As rptStudentDemoRowChangeEventHandler
        
        Public Event rptStudentDemoRowDeleting As rptStudentDemoRowChangeEventHandler
        
        Public Event rptStudentDemoRowDeleted As rptStudentDemoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptStudentDemoRow(ByVal row As rptStudentDemoRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptStudentDemoRow( _
                    ByVal StudentID As String,  _
                    ByVal StudentName As String,  _
                    ByVal Gender As String,  _
                    ByVal BirthDate As Date,  _
                    ByVal POB As String,  _
                    ByVal PostAddress As String,  _
                    ByVal AdmissionDate As Date,  _
                    ByVal Nationality As String,  _
                    ByVal City As String,  _
                    ByVal Guardian As String,  _
                    ByVal GuardType As String,  _
                    ByVal Occupation As String,  _
                    ByVal WorkPhone As String,  _
                    ByVal HomePhone As String,  _
                    ByVal GuardEmail As String,  _
                    ByVal GuAddress As String,  _
                    ByVal AdmittedTo As String,  _
                    ByVal Scholarship As String,  _
                    ByVal Photo() As Byte,  _
                    ByVal HealthStatus As String,  _
                    ByVal Notes As String,  _
                    ByVal Dormitory As String,  _
                    ByVal Graduated As Boolean) As rptStudentDemoRow
            Dim rowrptStudentDemoRow As rptStudentDemoRow = CType(Me.NewRow,rptStudentDemoRow)
            Dim columnValuesArray() As Object = New Object() {StudentID, StudentName, Gender, BirthDate, POB, PostAddress, AdmissionDate, Nationality, City, Guardian, GuardType, Occupation, WorkPhone, HomePhone, GuardEmail, GuAddress, AdmittedTo, Scholarship, Photo, HealthStatus, Notes, Dormitory, Graduated}
            rowrptStudentDemoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptStudentDemoRow)
            Return rowrptStudentDemoRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptStudentDemoDataTable = CType(MyBase.Clone,rptStudentDemoDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptStudentDemoDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStudentID = MyBase.Columns("StudentID")
            Me.columnStudentName = MyBase.Columns("StudentName")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnBirthDate = MyBase.Columns("BirthDate")
            Me.columnPOB = MyBase.Columns("POB")
            Me.columnPostAddress = MyBase.Columns("PostAddress")
            Me.columnAdmissionDate = MyBase.Columns("AdmissionDate")
            Me.columnNationality = MyBase.Columns("Nationality")
            Me.columnCity = MyBase.Columns("City")
            Me.columnGuardian = MyBase.Columns("Guardian")
            Me.columnGuardType = MyBase.Columns("GuardType")
            Me.columnOccupation = MyBase.Columns("Occupation")
            Me.columnWorkPhone = MyBase.Columns("WorkPhone")
            Me.columnHomePhone = MyBase.Columns("HomePhone")
            Me.columnGuardEmail = MyBase.Columns("GuardEmail")
            Me.columnGuAddress = MyBase.Columns("GuAddress")
            Me.columnAdmittedTo = MyBase.Columns("AdmittedTo")
            Me.columnScholarship = MyBase.Columns("Scholarship")
            Me.columnPhoto = MyBase.Columns("Photo")
            Me.columnHealthStatus = MyBase.Columns("HealthStatus")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnDormitory = MyBase.Columns("Dormitory")
            Me.columnGraduated = MyBase.Columns("Graduated")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStudentID = New Global.System.Data.DataColumn("StudentID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudentID)
            Me.columnStudentName = New Global.System.Data.DataColumn("StudentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudentName)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            Me.columnBirthDate = New Global.System.Data.DataColumn("BirthDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBirthDate)
            Me.columnPOB = New Global.System.Data.DataColumn("POB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOB)
            Me.columnPostAddress = New Global.System.Data.DataColumn("PostAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostAddress)
            Me.columnAdmissionDate = New Global.System.Data.DataColumn("AdmissionDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdmissionDate)
            Me.columnNationality = New Global.System.Data.DataColumn("Nationality", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNationality)
            Me.columnCity = New Global.System.Data.DataColumn("City", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)
            Me.columnGuardian = New Global.System.Data.DataColumn("Guardian", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGuardian)
            Me.columnGuardType = New Global.System.Data.DataColumn("GuardType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGuardType)
            Me.columnOccupation = New Global.System.Data.DataColumn("Occupation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOccupation)
            Me.columnWorkPhone = New Global.System.Data.DataColumn("WorkPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWorkPhone)
            Me.columnHomePhone = New Global.System.Data.DataColumn("HomePhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHomePhone)
            Me.columnGuardEmail = New Global.System.Data.DataColumn("GuardEmail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGuardEmail)
            Me.columnGuAddress = New Global.System.Data.DataColumn("GuAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGuAddress)
            Me.columnAdmittedTo = New Global.System.Data.DataColumn("AdmittedTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdmittedTo)
            Me.columnScholarship = New Global.System.Data.DataColumn("Scholarship", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScholarship)
            Me.columnPhoto = New Global.System.Data.DataColumn("Photo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoto)
            Me.columnHealthStatus = New Global.System.Data.DataColumn("HealthStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHealthStatus)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnDormitory = New Global.System.Data.DataColumn("Dormitory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDormitory)
            Me.columnGraduated = New Global.System.Data.DataColumn("Graduated", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGraduated)
            Me.columnStudentID.AllowDBNull = false
            Me.columnStudentID.MaxLength = 50
            Me.columnStudentName.ReadOnly = true
            Me.columnStudentName.MaxLength = 452
            Me.columnGender.AllowDBNull = false
            Me.columnGender.MaxLength = 10
            Me.columnBirthDate.AllowDBNull = false
            Me.columnPOB.AllowDBNull = false
            Me.columnPOB.MaxLength = 50
            Me.columnPostAddress.MaxLength = 250
            Me.columnAdmissionDate.AllowDBNull = false
            Me.columnNationality.MaxLength = 250
            Me.columnCity.AllowDBNull = false
            Me.columnCity.MaxLength = 200
            Me.columnGuardian.ReadOnly = true
            Me.columnGuardian.MaxLength = 351
            Me.columnGuardType.MaxLength = 50
            Me.columnOccupation.MaxLength = 50
            Me.columnWorkPhone.MaxLength = 50
            Me.columnHomePhone.MaxLength = 50
            Me.columnGuardEmail.MaxLength = 50
            Me.columnGuAddress.MaxLength = 200
            Me.columnAdmittedTo.AllowDBNull = false
            Me.columnAdmittedTo.MaxLength = 50
            Me.columnScholarship.MaxLength = 50
            Me.columnHealthStatus.AllowDBNull = false
            Me.columnHealthStatus.MaxLength = 50
            Me.columnNotes.MaxLength = 2147483647
            Me.columnDormitory.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrptStudentDemoRow() As rptStudentDemoRow
            Return CType(Me.NewRow,rptStudentDemoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptStudentDemoRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptStudentDemoRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptStudentDemoRowChanged(Me, New rptStudentDemoRowChangeEvent(CType(e.Row,rptStudentDemoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptStudentDemoRowChanging(Me, New rptStudentDemoRowChangeEvent(CType(e.Row,rptStudentDemoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptStudentDemoRowDeleted(Me, New rptStudentDemoRowChangeEvent(CType(e.Row,rptStudentDemoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptStudentDemoRowDeleting(Me, New rptStudentDemoRowChangeEvent(CType(e.Row,rptStudentDemoRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverptStudentDemoRow(ByVal row As rptStudentDemoRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Reports = New Reports()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "rptStudentDemoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class rptAdmissionListDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptAdmissionListRow)
        
        Private columnStudentID As Global.System.Data.DataColumn
        
        Private columnSchoolID As Global.System.Data.DataColumn
        
        Private columnStudentName As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnAdmissionDate As Global.System.Data.DataColumn
        
        Private columnNationality As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnAdmittedTo As Global.System.Data.DataColumn
        
        Private columnScholarship As Global.System.Data.DataColumn
        
        Private columnHouse As Global.System.Data.DataColumn
        
        Private columnDayBoarding As Global.System.Data.DataColumn
        
        Private columnGraduated As Global.System.Data.DataColumn
        
        Private columnTermID As Global.System.Data.DataColumn
        
        Private columnTermName As Global.System.Data.DataColumn
        
        Private columnAcademicYear As Global.System.Data.DataColumn
        
        Private columnClassID As Global.System.Data.DataColumn
        
        Private columnYearID As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rptAdmissionList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StudentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStudentID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SchoolIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSchoolID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StudentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStudentName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdmissionDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdmissionDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NationalityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNationality
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AdmittedToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAdmittedTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScholarshipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScholarship
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouse
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DayBoardingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDayBoarding
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GraduatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGraduated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AcademicYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcademicYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property YearIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptAdmissionListRow
            Get
                Return CType(Me.Rows(index),rptAdmissionListRow)
            End Get
        End Property
        
        Public Event rptAdmissionListRowChanging As rptAdmissionListRowChangeEventHandler
        
        Public Event rptAdmissionListRowChanged As rptAdmissionListRowChangeEventHandler
        
        Public Event rptAdmissionListRowDeleting As rptAdmissionListRowChangeEventHandler
        
        Public Event rptAdmissionListRowDeleted As rptAdmissionListRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptAdmissionListRow(ByVal row As rptAdmissionListRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptAdmissionListRow(ByVal StudentID As String, ByVal SchoolID As String, ByVal StudentName As String, ByVal Gender As String, ByVal AdmissionDate As Date, ByVal Nationality As String, ByVal City As String, ByVal AdmittedTo As String, ByVal Scholarship As String, ByVal House As String, ByVal DayBoarding As String, ByVal Graduated As Boolean, ByVal TermID As String, ByVal TermName As String, ByVal AcademicYear As String, ByVal ClassID As String, ByVal YearID As String) As rptAdmissionListRow
            Dim rowrptAdmissionListRow As rptAdmissionListRow = CType(Me.NewRow,rptAdmissionListRow)
            Dim columnValuesArray() As Object = New Object() {StudentID, SchoolID, StudentName, Gender, AdmissionDate, Nationality, City, AdmittedTo, Scholarship, House, DayBoarding, Graduated, TermID, TermName, AcademicYear, ClassID, YearID}
            rowrptAdmissionListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptAdmissionListRow)
            Return rowrptAdmissionListRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptAdmissionListDataTable = CType(MyBase.Clone,rptAdmissionListDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptAdmissionListDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStudentID = MyBase.Columns("StudentID")
            Me.columnSchoolID = MyBase.Columns("SchoolID")
            Me.columnStudentName = MyBase.Columns("StudentName")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnAdmissionDate = MyBase.Columns("AdmissionDate")
            Me.columnNationality = MyBase.Columns("Nationality")
            Me.columnCity = MyBase.Columns("City")
            Me.columnAdmittedTo = MyBase.Columns("AdmittedTo")
            Me.columnScholarship = MyBase.Columns("Scholarship")
            Me.columnHouse = MyBase.Columns("House")
            Me.columnDayBoarding = MyBase.Columns("DayBoarding")
            Me.columnGraduated = MyBase.Columns("Graduated")
            Me.columnTermID = MyBase.Columns("TermID")
            Me.columnTermName = MyBase.Columns("TermName")
            Me.columnAcademicYear = MyBase.Columns("AcademicYear")
            Me.columnClassID = MyBase.Columns("ClassID")
            Me.columnYearID = MyBase.Columns("YearID")
        End Sub
        
    End Class
    
End Class

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptBalanceBFwdDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptBalanceBFwdRow)
        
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
            attribute2.FixedValue = "rptBalanceBFwdDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class rptTermPaymentsDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptTermPaymentsRow)
        
        Private columnPaymentID As Global.System.Data.DataColumn
        
        Private columnStudentID As Global.System.Data.DataColumn
        
        Private columnSchoolID As Global.System.Data.DataColumn
        
        Private columnTermID As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnPayee As Global.System.Data.DataColumn
        
        Private columnPaymentAs As Global.System.Data.DataColumn
        
        Private columnPaymentType As Global.System.Data.DataColumn
        
        Private columnCredit As Global.System.Data.DataColumn
        
        Private columnPaymentDate As Global.System.Data.DataColumn
        
        Private columnReceiptNo As Global.System.Data.DataColumn
        
        Private columnCashierID As Global.System.Data.DataColumn
        
        Private columnStudentID1 As Global.System.Data.DataColumn
        
        Private columnSchoolID1 As Global.System.Data.DataColumn
        
        Private columnSurname As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnOtherName As Global.System.Data.DataColumn
        
        Private columnGender As Global.System.Data.DataColumn
        
        Private columnDOB As Global.System.Data.DataColumn
        
        Private columnPOB As Global.System.Data.DataColumn
        
        Private columnPostAddress As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnPhoneNo As Global.System.Data.DataColumn
        
        Private columnPassportNo As Global.System.Data.DataColumn
        
        Private columnNationalIDCardNo As Global.System.Data.DataColumn
        
        Private columnReligion As Global.System.Data.DataColumn
        
        Private columnDenomination As Global.System.Data.DataColumn
        
        Private columnMaritalStatus As Global.System.Data.DataColumn
        
        Private columnDOA As Global.System.Data.DataColumn
        
        Private columnHealthStatus As Global.System.Data.DataColumn
        
        Private columnDormID As Global.System.Data.DataColumn
        
        Private columnHouseID As Global.System.Data.DataColumn
        
        Private columnProgramID As Global.System.Data.DataColumn
        
        Private columnGuardianID As Global.System.Data.DataColumn
        
        Private columnCountryID As Global.System.Data.DataColumn
        
        Private columnLanguageID As Global.System.Data.DataColumn
        
        Private columnEmergencyID As Global.System.Data.DataColumn
        
        Private columnCityID As Global.System.Data.DataColumn
        
        Private columnPlacementTest As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnPrevSch As Global.System.Data.DataColumn
        
        Private columnPrevClass As Global.System.Data.DataColumn
        
        Private columnFirstTermID As Global.System.Data.DataColumn
        
        Private columnFirstClassID As Global.System.Data.DataColumn
        
        Private columnScholarshipID As Global.System.Data.DataColumn
        
        Private columnImage As Global.System.Data.DataColumn
        
        Private columnContentType As Global.System.Data.DataColumn
        
        Private columnGraduated As Global.System.Data.DataColumn
        
        Private columnGradDate As Global.System.Data.DataColumn
        
        Private columnCreateDate As Global.System.Data.DataColumn
        
        Private columnStudentName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rptTermPayments"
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
        Public ReadOnly Property PaymentIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentID
            End Get
        End Property
        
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
        Public ReadOnly Property TermIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PayeeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPayee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentAsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentAs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PaymentDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaymentDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReceiptNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReceiptNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CashierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCashierID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StudentID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnStudentID1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SchoolID1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSchoolID1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SurnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSurname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OtherNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOtherName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property POBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PostAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPostAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PassportNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassportNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NationalIDCardNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNationalIDCardNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReligionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReligion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DenominationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDenomination
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MaritalStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaritalStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DOAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HealthStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHealthStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DormIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDormID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HouseIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHouseID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProgramIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProgramID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GuardianIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGuardianID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountryID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LanguageIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLanguageID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmergencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmergencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCityID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlacementTestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlacementTest
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrevSchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrevSch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrevClassColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrevClass
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstTermIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstTermID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstClassIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstClassID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScholarshipIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScholarshipID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ImageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ContentTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnContentType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GraduatedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGraduated
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GradDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGradDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreateDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StudentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStudentName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptTermPaymentsRow
            Get
                Return CType(Me.Rows(index),rptTermPaymentsRow)
            End Get
        End Property
        
        Public Event rptTermPaymentsRowChanging As rptTermPaymentsRowChangeEventHandler
        
        Public Event rptTermPaymentsRowChanged As rptTermPaymentsRowChangeEventHandler
        
        Public Event rptTermPaymentsRowDeleting As rptTermPaymentsRowChangeEventHandler
        
        Public Event rptTermPaymentsRowDeleted As rptTermPaymentsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptTermPaymentsRow(ByVal row As rptTermPaymentsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptTermPaymentsRow( _
                    ByVal PaymentID As String,  _
                    ByVal StudentID As String,  _
                    ByVal SchoolID As String,  _
                    ByVal TermID As String,  _
                    ByVal Amount As Double,  _
                    ByVal Payee As String,  _
                    ByVal PaymentAs As String,  _
                    ByVal PaymentType As String,  _
                    ByVal Credit As Boolean,  _
                    ByVal PaymentDate As Date,  _
                    ByVal ReceiptNo As String,  _
                    ByVal CashierID As String,  _
                    ByVal StudentID1 As String,  _
                    ByVal SchoolID1 As String,  _
                    ByVal Surname As String,  _
                    ByVal FirstName As String,  _
                    ByVal OtherName As String,  _
                    ByVal Gender As String,  _
                    ByVal DOB As Date,  _
                    ByVal POB As String,  _
                    ByVal PostAddress As String,  _
                    ByVal Email As String,  _
                    ByVal PhoneNo As String,  _
                    ByVal PassportNo As String,  _
                    ByVal NationalIDCardNo As String,  _
                    ByVal Religion As String,  _
                    ByVal Denomination As String,  _
                    ByVal MaritalStatus As String,  _
                    ByVal DOA As Date,  _
                    ByVal HealthStatus As String,  _
                    ByVal DormID As String,  _
                    ByVal HouseID As String,  _
                    ByVal ProgramID As String,  _
                    ByVal GuardianID As String,  _
                    ByVal CountryID As String,  _
                    ByVal LanguageID As String,  _
                    ByVal EmergencyID As String,  _
                    ByVal CityID As String,  _
                    ByVal PlacementTest As Double,  _
                    ByVal Notes As String,  _
                    ByVal PrevSch As String,  _
                    ByVal PrevClass As String,  _
                    ByVal FirstTermID As String,  _
                    ByVal FirstClassID As String,  _
                    ByVal ScholarshipID As String,  _
                    ByVal Image() As Byte,  _
                    ByVal ContentType As String,  _
                    ByVal Graduated As Boolean,  _
                    ByVal GradDate As Date,  _
                    ByVal CreateDate As Date,  _
                    ByVal StudentName As String) As rptTermPaymentsRow
            Dim rowrptTermPaymentsRow As rptTermPaymentsRow = CType(Me.NewRow,rptTermPaymentsRow)
            Dim columnValuesArray() As Object = New Object() {PaymentID, StudentID, SchoolID, TermID, Amount, Payee, PaymentAs, PaymentType, Credit, PaymentDate, ReceiptNo, CashierID, StudentID1, SchoolID1, Surname, FirstName, OtherName, Gender, DOB, POB, PostAddress, Email, PhoneNo, PassportNo, NationalIDCardNo, Religion, Denomination, MaritalStatus, DOA, HealthStatus, DormID, HouseID, ProgramID, GuardianID, CountryID, LanguageID, EmergencyID, CityID, PlacementTest, Notes, PrevSch, PrevClass, FirstTermID, FirstClassID, ScholarshipID, Image, ContentType, Graduated, GradDate, CreateDate, StudentName}
            rowrptTermPaymentsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptTermPaymentsRow)
            Return rowrptTermPaymentsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByPaymentIDStudentIDSchoolIDTermID(ByVal PaymentID As String, ByVal StudentID As String, ByVal SchoolID As String, ByVal TermID As String) As rptTermPaymentsRow
            Return CType(Me.Rows.Find(New Object() {PaymentID, StudentID, SchoolID, TermID}),rptTermPaymentsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptTermPaymentsDataTable = CType(MyBase.Clone,rptTermPaymentsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptTermPaymentsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnPaymentID = MyBase.Columns("PaymentID")
            Me.columnStudentID = MyBase.Columns("StudentID")
            Me.columnSchoolID = MyBase.Columns("SchoolID")
            Me.columnTermID = MyBase.Columns("TermID")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnPayee = MyBase.Columns("Payee")
            Me.columnPaymentAs = MyBase.Columns("PaymentAs")
            Me.columnPaymentType = MyBase.Columns("PaymentType")
            Me.columnCredit = MyBase.Columns("Credit")
            Me.columnPaymentDate = MyBase.Columns("PaymentDate")
            Me.columnReceiptNo = MyBase.Columns("ReceiptNo")
            Me.columnCashierID = MyBase.Columns("CashierID")
            Me.columnStudentID1 = MyBase.Columns("StudentID1")
            Me.columnSchoolID1 = MyBase.Columns("SchoolID1")
            Me.columnSurname = MyBase.Columns("Surname")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnOtherName = MyBase.Columns("OtherName")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnPOB = MyBase.Columns("POB")
            Me.columnPostAddress = MyBase.Columns("PostAddress")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnPhoneNo = MyBase.Columns("PhoneNo")
            Me.columnPassportNo = MyBase.Columns("PassportNo")
            Me.columnNationalIDCardNo = MyBase.Columns("NationalIDCardNo")
            Me.columnReligion = MyBase.Columns("Religion")
            Me.columnDenomination = MyBase.Columns("Denomination")
            Me.columnMaritalStatus = MyBase.Columns("MaritalStatus")
            Me.columnDOA = MyBase.Columns("DOA")
            Me.columnHealthStatus = MyBase.Columns("HealthStatus")
            Me.columnDormID = MyBase.Columns("DormID")
            Me.columnHouseID = MyBase.Columns("HouseID")
            Me.columnProgramID = MyBase.Columns("ProgramID")
            Me.columnGuardianID = MyBase.Columns("GuardianID")
            Me.columnCountryID = MyBase.Columns("CountryID")
            Me.columnLanguageID = MyBase.Columns("LanguageID")
            Me.columnEmergencyID = MyBase.Columns("EmergencyID")
            Me.columnCityID = MyBase.Columns("CityID")
            Me.columnPlacementTest = MyBase.Columns("PlacementTest")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnPrevSch = MyBase.Columns("PrevSch")
            Me.columnPrevClass = MyBase.Columns("PrevClass")
            Me.columnFirstTermID = MyBase.Columns("FirstTermID")
            Me.columnFirstClassID = MyBase.Columns("FirstClassID")
            Me.columnScholarshipID = MyBase.Columns("ScholarshipID")
            Me.columnImage = MyBase.Columns("Image")
            Me.columnContentType = MyBase.Columns("ContentType")
            Me.columnGraduated = MyBase.Columns("Graduated")
            Me.columnGradDate = MyBase.Columns("GradDate")
            Me.columnCreateDate = MyBase.Columns("CreateDate")
            Me.columnStudentName = MyBase.Columns("StudentName")
        End Sub
        
    End Class
    
End Class

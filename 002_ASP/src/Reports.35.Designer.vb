Option Strict Off
Option Explicit On

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptNonTeachStaffDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptNonTeachStaffRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overloads Function AddrptNonTeachStaffRow(ByVal SchoolID As String, ByVal TeacherID As String, ByVal TeacherName As String, ByVal Gender As String, ByVal HireDate As Date, ByVal Phone As String, ByVal Email As String, ByVal Status As String, ByVal Position As String, ByVal Residence As String, ByVal Religion As String, ByVal MaritalStatus As String) As rptNonTeachStaffRow
            Dim rowrptNonTeachStaffRow As rptNonTeachStaffRow = CType(Me.NewRow, rptNonTeachStaffRow)
            Dim columnValuesArray() As Object = New Object() {SchoolID, TeacherID, TeacherName, Gender, HireDate, Phone, Email, Status, Position, Residence, Religion, MaritalStatus}
            rowrptNonTeachStaffRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptNonTeachStaffRow)
            Return rowrptNonTeachStaffRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function FindBySchoolIDTeacherID(ByVal SchoolID As String, ByVal TeacherID As String) As rptNonTeachStaffRow
            Return CType(Me.Rows.Find(New Object() {SchoolID, TeacherID}), rptNonTeachStaffRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptNonTeachStaffDataTable = CType(MyBase.Clone, rptNonTeachStaffDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptNonTeachStaffDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Friend Sub InitVars()
            Me.columnSchoolID = MyBase.Columns("SchoolID")
            Me.columnTeacherID = MyBase.Columns("TeacherID")
            Me.columnTeacherName = MyBase.Columns("TeacherName")
            Me.columnGender = MyBase.Columns("Gender")
            Me.columnHireDate = MyBase.Columns("HireDate")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnStatus = MyBase.Columns("Status")
            Me.columnPosition = MyBase.Columns("Position")
            Me.columnResidence = MyBase.Columns("Residence")
            Me.columnReligion = MyBase.Columns("Religion")
            Me.columnMaritalStatus = MyBase.Columns("MaritalStatus")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub InitClass()
            Me.columnSchoolID = New Global.System.Data.DataColumn("SchoolID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchoolID)
            Me.columnTeacherID = New Global.System.Data.DataColumn("TeacherID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeacherID)
            Me.columnTeacherName = New Global.System.Data.DataColumn("TeacherName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTeacherName)
            Me.columnGender = New Global.System.Data.DataColumn("Gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGender)
            Me.columnHireDate = New Global.System.Data.DataColumn("HireDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHireDate)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnPosition = New Global.System.Data.DataColumn("Position", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPosition)
            Me.columnResidence = New Global.System.Data.DataColumn("Residence", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResidence)
            Me.columnReligion = New Global.System.Data.DataColumn("Religion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReligion)
            Me.columnMaritalStatus = New Global.System.Data.DataColumn("MaritalStatus", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaritalStatus)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSchoolID, Me.columnTeacherID}, True))
            Me.columnSchoolID.AllowDBNull = False
            Me.columnSchoolID.MaxLength = 50
            Me.columnTeacherID.AllowDBNull = False
            Me.columnTeacherID.MaxLength = 50
            Me.columnTeacherName.ReadOnly = True
            Me.columnTeacherName.MaxLength = 204
            Me.columnGender.AllowDBNull = False
            Me.columnGender.MaxLength = 50
            Me.columnHireDate.AllowDBNull = False
            Me.columnPhone.MaxLength = 50
            Me.columnEmail.MaxLength = 50
            Me.columnStatus.AllowDBNull = False
            Me.columnStatus.MaxLength = 50
            Me.columnPosition.MaxLength = 150
            Me.columnResidence.AllowDBNull = False
            Me.columnResidence.MaxLength = 50
            Me.columnReligion.MaxLength = 50
            Me.columnMaritalStatus.AllowDBNull = False
            Me.columnMaritalStatus.MaxLength = 50
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function NewrptNonTeachStaffRow() As rptNonTeachStaffRow
            Return CType(Me.NewRow, rptNonTeachStaffRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptNonTeachStaffRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptNonTeachStaffRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptNonTeachStaffRowChanged(Me, New rptNonTeachStaffRowChangeEvent(CType(e.Row, rptNonTeachStaffRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptNonTeachStaffRowChanging(Me, New rptNonTeachStaffRowChangeEvent(CType(e.Row, rptNonTeachStaffRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptNonTeachStaffRowDeleted(Me, New rptNonTeachStaffRowChangeEvent(CType(e.Row, rptNonTeachStaffRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptNonTeachStaffRowDeleting(Me, New rptNonTeachStaffRowChangeEvent(CType(e.Row, rptNonTeachStaffRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub RemoverptNonTeachStaffRow(ByVal row As rptNonTeachStaffRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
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
            attribute2.FixedValue = "rptNonTeachStaffDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>
    <Global.System.Serializable()>
    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
    Public Class rptStatSexAllDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptStatSexAllRow)

        Private columnTotal As Global.System.Data.DataColumn

        Private columnTermName As Global.System.Data.DataColumn

        Private columnAcademicYear As Global.System.Data.DataColumn

        Private columnFemale As Global.System.Data.DataColumn

        Private columnMale As Global.System.Data.DataColumn

        Private columnFPercent As Global.System.Data.DataColumn

        Private columnMPercent As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New
            Me.TableName = "rptStatSexAll"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TermNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property AcademicYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcademicYear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property FemaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFemale
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property MaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMale
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property FPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFPercent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property MPercentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMPercent
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        <Global.System.ComponentModel.Browsable(false)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptStatSexAllRow
            Get
                Return CType(Me.Rows(index),rptStatSexAllRow)
            End Get
        End Property

        Public Event rptStatSexAllRowChanging As rptStatSexAllRowChangeEventHandler

        Public Event rptStatSexAllRowChanged As rptStatSexAllRowChangeEventHandler

        Public Event rptStatSexAllRowDeleting As rptStatSexAllRowChangeEventHandler

        Public Event rptStatSexAllRowDeleted As rptStatSexAllRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overloads Sub AddrptStatSexAllRow(ByVal row As rptStatSexAllRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overloads Function AddrptStatSexAllRow(ByVal Total As Integer, ByVal TermName As String, ByVal AcademicYear As String, ByVal Female As Integer, ByVal Male As Integer, ByVal FPercent As Decimal, ByVal MPercent As Decimal) As rptStatSexAllRow
            Dim rowrptStatSexAllRow As rptStatSexAllRow = CType(Me.NewRow,rptStatSexAllRow)
            Dim columnValuesArray() As Object = New Object() {Total, TermName, AcademicYear, Female, Male, FPercent, MPercent}
            rowrptStatSexAllRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptStatSexAllRow)
            Return rowrptStatSexAllRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptStatSexAllDataTable = CType(MyBase.Clone,rptStatSexAllDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptStatSexAllDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Friend Sub InitVars()
            Me.columnTotal = MyBase.Columns("Total")
            Me.columnTermName = MyBase.Columns("TermName")
            Me.columnAcademicYear = MyBase.Columns("AcademicYear")
            Me.columnFemale = MyBase.Columns("Female")
            Me.columnMale = MyBase.Columns("Male")
            Me.columnFPercent = MyBase.Columns("FPercent")
            Me.columnMPercent = MyBase.Columns("MPercent")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub InitClass()
            Me.columnTotal = New Global.System.Data.DataColumn("Total", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal)
            Me.columnTermName = New Global.System.Data.DataColumn("TermName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermName)
            Me.columnAcademicYear = New Global.System.Data.DataColumn("AcademicYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcademicYear)
            Me.columnFemale = New Global.System.Data.DataColumn("Female", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFemale)
            Me.columnMale = New Global.System.Data.DataColumn("Male", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMale)
            Me.columnFPercent = New Global.System.Data.DataColumn("FPercent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFPercent)
            Me.columnMPercent = New Global.System.Data.DataColumn("MPercent", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMPercent)
            Me.columnTotal.ReadOnly = true
            Me.columnTermName.AllowDBNull = false
            Me.columnTermName.MaxLength = 50
            Me.columnAcademicYear.AllowDBNull = false
            Me.columnAcademicYear.MaxLength = 50
            Me.columnFemale.ReadOnly = true
            Me.columnMale.ReadOnly = true
            Me.columnFPercent.ReadOnly = true
            Me.columnMPercent.ReadOnly = true
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function NewrptStatSexAllRow() As rptStatSexAllRow
            Return CType(Me.NewRow,rptStatSexAllRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptStatSexAllRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptStatSexAllRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptStatSexAllRowChanged(Me, New rptStatSexAllRowChangeEvent(CType(e.Row,rptStatSexAllRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptStatSexAllRowChanging(Me, New rptStatSexAllRowChangeEvent(CType(e.Row,rptStatSexAllRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptStatSexAllRowDeleted(Me, New rptStatSexAllRowChangeEvent(CType(e.Row,rptStatSexAllRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptStatSexAllRowDeleting(Me, New rptStatSexAllRowChangeEvent(CType(e.Row,rptStatSexAllRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub RemoverptStatSexAllRow(ByVal row As rptStatSexAllRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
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
            attribute2.FixedValue = "rptStatSexAllDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>
    <Global.System.Serializable()>
    <Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
    Partial Public Class rptStatSexCitiesDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptStatSexCitiesRow)

        Private columnTotal As Global.System.Data.DataColumn

        Private columnCity As Global.System.Data.DataColumn

        Private columnTermName As Global.System.Data.DataColumn

        Private columnAcademicYear As Global.System.Data.DataColumn

        Private columnGender As Global.System.Data.DataColumn

        Private columnPercentage As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New
            Me.TableName = "rptStatSexCities"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TotalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property TermNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property AcademicYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcademicYear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property GenderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGender
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property PercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentage
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        <Global.System.ComponentModel.Browsable(false)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptStatSexCitiesRow
            Get
                Return CType(Me.Rows(index),rptStatSexCitiesRow)
            End Get
        End Property

        Public Event rptStatSexCitiesRowChanging As rptStatSexCitiesRowChangeEventHandler

        Public Event rptStatSexCitiesRowChanged As rptStatSexCitiesRowChangeEventHandler

        Public Event rptStatSexCitiesRowDeleting As rptStatSexCitiesRowChangeEventHandler

        Public Event rptStatSexCitiesRowDeleted As rptStatSexCitiesRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overloads Sub AddrptStatSexCitiesRow(ByVal row As rptStatSexCitiesRow)
            Me.Rows.Add(row)
        End Sub

    End Class

End Class

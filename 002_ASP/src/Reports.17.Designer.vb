Option Strict Off
Option Explicit On

Partial Public Class Reports
    Inherits Global.System.Data.DataSet
    
    Partial Public Class rptCurrentBalanceDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptCurrentBalanceRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BalBFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalBF
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ADDFeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnADDFees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermFeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermFees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScholarshipAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScholarshipAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalPmmtsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalPmmts
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TermFeesLessSchColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTermFeesLessSch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TotalTermFeesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotalTermFees
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentBalanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentBalance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DayBoardingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDayBoarding
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AcademicYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcademicYear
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptCurrentBalanceRow
            Get
                Return CType(Me.Rows(index),rptCurrentBalanceRow)
            End Get
        End Property
        
        Public Event rptCurrentBalanceRowChanging As rptCurrentBalanceRowChangeEventHandler
        
        Public Event rptCurrentBalanceRowChanged As rptCurrentBalanceRowChangeEventHandler
        
        Public Event rptCurrentBalanceRowDeleting As rptCurrentBalanceRowChangeEventHandler
        
        Public Event rptCurrentBalanceRowDeleted As rptCurrentBalanceRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptCurrentBalanceRow(ByVal row As rptCurrentBalanceRow)
            Me.Rows.Add(CType(row,Global.System.Data.DataRow))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptCurrentBalanceRow(ByVal StudentID As String, ByVal SchoolID As String, ByVal StudentName As String, ByVal ClassID As String, ByVal ClassName As String, ByVal TermName As String, ByVal BalBF As Double, ByVal ADDFees As Double, ByVal TermFees As Double, ByVal ScholarshipAmount As Double, ByVal TotalPmmts As Double, ByVal TermFeesLessSch As Double, ByVal TotalTermFees As Double, ByVal CurrentBalance As Double, ByVal DayBoarding As String, ByVal AcademicYear As String) As rptCurrentBalanceRow
            Dim rowrptCurrentBalanceRow As rptCurrentBalanceRow = CType(Me.NewRow,rptCurrentBalanceRow)
            Dim columnValuesArray() As Object = New Object() {StudentID, SchoolID, StudentName, ClassID, ClassName, TermName, BalBF, ADDFees, TermFees, ScholarshipAmount, TotalPmmts, TermFeesLessSch, TotalTermFees, CurrentBalance, DayBoarding, AcademicYear}
            rowrptCurrentBalanceRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptCurrentBalanceRow)
            Return rowrptCurrentBalanceRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptCurrentBalanceDataTable = CType(MyBase.Clone,rptCurrentBalanceDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptCurrentBalanceDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStudentID = MyBase.Columns("StudentID")
            Me.columnSchoolID = MyBase.Columns("SchoolID")
            Me.columnStudentName = MyBase.Columns("StudentName")
            Me.columnClassID = MyBase.Columns("ClassID")
            Me.columnClassName = MyBase.Columns("ClassName")
            Me.columnTermName = MyBase.Columns("TermName")
            Me.columnBalBF = MyBase.Columns("BalBF")
            Me.columnADDFees = MyBase.Columns("ADDFees")
            Me.columnTermFees = MyBase.Columns("TermFees")
            Me.columnScholarshipAmount = MyBase.Columns("ScholarshipAmount")
            Me.columnTotalPmmts = MyBase.Columns("TotalPmmts")
            Me.columnTermFeesLessSch = MyBase.Columns("TermFeesLessSch")
            Me.columnTotalTermFees = MyBase.Columns("TotalTermFees")
            Me.columnCurrentBalance = MyBase.Columns("CurrentBalance")
            Me.columnDayBoarding = MyBase.Columns("DayBoarding")
            Me.columnAcademicYear = MyBase.Columns("AcademicYear")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStudentID = New Global.System.Data.DataColumn("StudentID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudentID)
            Me.columnSchoolID = New Global.System.Data.DataColumn("SchoolID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchoolID)
            Me.columnStudentName = New Global.System.Data.DataColumn("StudentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudentName)
            Me.columnClassID = New Global.System.Data.DataColumn("ClassID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassID)
            Me.columnClassName = New Global.System.Data.DataColumn("ClassName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassName)
            Me.columnTermName = New Global.System.Data.DataColumn("TermName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermName)
            Me.columnBalBF = New Global.System.Data.DataColumn("BalBF", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalBF)
            Me.columnADDFees = New Global.System.Data.DataColumn("ADDFees", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADDFees)
            Me.columnTermFees = New Global.System.Data.DataColumn("TermFees", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermFees)
            Me.columnScholarshipAmount = New Global.System.Data.DataColumn("ScholarshipAmount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScholarshipAmount)
            Me.columnTotalPmmts = New Global.System.Data.DataColumn("TotalPmmts", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPmmts)
            Me.columnTermFeesLessSch = New Global.System.Data.DataColumn("TermFeesLessSch", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermFeesLessSch)
            Me.columnTotalTermFees = New Global.System.Data.DataColumn("TotalTermFees", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalTermFees)
            Me.columnCurrentBalance = New Global.System.Data.DataColumn("CurrentBalance", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentBalance)
            Me.columnDayBoarding = New Global.System.Data.DataColumn("DayBoarding", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDayBoarding)
            Me.columnAcademicYear = New Global.System.Data.DataColumn("AcademicYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcademicYear)
            Me.columnStudentID.AllowDBNull = false
            Me.columnStudentID.MaxLength = 50
            Me.columnSchoolID.AllowDBNull = false
            Me.columnSchoolID.MaxLength = 50
            Me.columnStudentName.ReadOnly = true
            Me.columnStudentName.MaxLength = 453
            Me.columnClassID.AllowDBNull = false
            Me.columnClassID.MaxLength = 50
            Me.columnClassName.AllowDBNull = false
            Me.columnClassName.MaxLength = 50
            Me.columnTermName.AllowDBNull = false
            Me.columnTermName.MaxLength = 50
            Me.columnBalBF.ReadOnly = true
            Me.columnADDFees.ReadOnly = true
            Me.columnTermFees.ReadOnly = true
            Me.columnScholarshipAmount.ReadOnly = true
            Me.columnTotalPmmts.ReadOnly = true
            Me.columnTermFeesLessSch.ReadOnly = true
            Me.columnTotalTermFees.ReadOnly = true
            Me.columnCurrentBalance.ReadOnly = true
            Me.columnDayBoarding.ReadOnly = true
            Me.columnDayBoarding.MaxLength = 8
            Me.columnAcademicYear.AllowDBNull = false
            Me.columnAcademicYear.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrptCurrentBalanceRow() As rptCurrentBalanceRow
            Return CType(Me.NewRow,rptCurrentBalanceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptCurrentBalanceRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptCurrentBalanceRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptCurrentBalanceRowChanged(Me, New rptCurrentBalanceRowChangeEvent(CType(e.Row,rptCurrentBalanceRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptCurrentBalanceRowChanging(Me, New rptCurrentBalanceRowChangeEvent(CType(e.Row,rptCurrentBalanceRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptCurrentBalanceRowDeleted(Me, New rptCurrentBalanceRowChangeEvent(CType(e.Row,rptCurrentBalanceRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptCurrentBalanceRowDeleting(Me, New rptCurrentBalanceRowChangeEvent(CType(e.Row,rptCurrentBalanceRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverptCurrentBalanceRow(ByVal row As rptCurrentBalanceRow)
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
            attribute2.FixedValue = "rptCurrentBalanceDataTable"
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
    Partial Public Class rptBalanceBFwdDataTable
        Inherits Global.System.Data.TypedTableBase(Of rptBalanceBFwdRow)
        
        Private columnStudentID As Global.System.Data.DataColumn
        
        Private columnSchoolID As Global.System.Data.DataColumn
        
        Private columnAmount As Global.System.Data.DataColumn
        
        Private columnCredit As Global.System.Data.DataColumn
        
        Private columnClassName As Global.System.Data.DataColumn
        
        Private columnStudentName As Global.System.Data.DataColumn
        
        Private columnClassID As Global.System.Data.DataColumn
        
        Private columnTermID As Global.System.Data.DataColumn
        
        Private columnTermName As Global.System.Data.DataColumn
        
        Private columnYearID As Global.System.Data.DataColumn
        
        Private columnAcademicYear As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "rptBalanceBFwd"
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
        Public ReadOnly Property AmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreditColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCredit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StudentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStudentName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClassIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClassID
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
        Public ReadOnly Property YearIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYearID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AcademicYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAcademicYear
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As rptBalanceBFwdRow
            Get
                Return CType(Me.Rows(index),rptBalanceBFwdRow)
            End Get
        End Property
        
        Public Event rptBalanceBFwdRowChanging As rptBalanceBFwdRowChangeEventHandler
        
        Public Event rptBalanceBFwdRowChanged As rptBalanceBFwdRowChangeEventHandler
        
        Public Event rptBalanceBFwdRowDeleting As rptBalanceBFwdRowChangeEventHandler
        
        Public Event rptBalanceBFwdRowDeleted As rptBalanceBFwdRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddrptBalanceBFwdRow(ByVal row As rptBalanceBFwdRow)
            Me.Rows.Add(CType(row,Global.System.Data.DataRow))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddrptBalanceBFwdRow(ByVal StudentID As String, ByVal SchoolID As String, ByVal Amount As Double, ByVal Credit As Boolean, ByVal ClassName As String, ByVal StudentName As String, ByVal ClassID As String, ByVal TermID As String, ByVal TermName As String, ByVal YearID As String, ByVal AcademicYear As String) As rptBalanceBFwdRow
            Dim rowrptBalanceBFwdRow As rptBalanceBFwdRow = CType(Me.NewRow,rptBalanceBFwdRow)
            Dim columnValuesArray() As Object = New Object() {StudentID, SchoolID, Amount, Credit, ClassName, StudentName, ClassID, TermID, TermName, YearID, AcademicYear}
            rowrptBalanceBFwdRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowrptBalanceBFwdRow)
            Return rowrptBalanceBFwdRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByStudentIDSchoolID(ByVal StudentID As String, ByVal SchoolID As String) As rptBalanceBFwdRow
            Return CType(Me.Rows.Find(New Object() {StudentID, SchoolID}),rptBalanceBFwdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As rptBalanceBFwdDataTable = CType(MyBase.Clone,rptBalanceBFwdDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New rptBalanceBFwdDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnStudentID = MyBase.Columns("StudentID")
            Me.columnSchoolID = MyBase.Columns("SchoolID")
            Me.columnAmount = MyBase.Columns("Amount")
            Me.columnCredit = MyBase.Columns("Credit")
            Me.columnClassName = MyBase.Columns("ClassName")
            Me.columnStudentName = MyBase.Columns("StudentName")
            Me.columnClassID = MyBase.Columns("ClassID")
            Me.columnTermID = MyBase.Columns("TermID")
            Me.columnTermName = MyBase.Columns("TermName")
            Me.columnYearID = MyBase.Columns("YearID")
            Me.columnAcademicYear = MyBase.Columns("AcademicYear")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnStudentID = New Global.System.Data.DataColumn("StudentID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudentID)
            Me.columnSchoolID = New Global.System.Data.DataColumn("SchoolID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchoolID)
            Me.columnAmount = New Global.System.Data.DataColumn("Amount", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnCredit = New Global.System.Data.DataColumn("Credit", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCredit)
            Me.columnClassName = New Global.System.Data.DataColumn("ClassName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassName)
            Me.columnStudentName = New Global.System.Data.DataColumn("StudentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStudentName)
            Me.columnClassID = New Global.System.Data.DataColumn("ClassID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClassID)
            Me.columnTermID = New Global.System.Data.DataColumn("TermID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermID)
            Me.columnTermName = New Global.System.Data.DataColumn("TermName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTermName)
            Me.columnYearID = New Global.System.Data.DataColumn("YearID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYearID)
            Me.columnAcademicYear = New Global.System.Data.DataColumn("AcademicYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAcademicYear)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnStudentID, Me.columnSchoolID}, true))
            Me.columnStudentID.AllowDBNull = false
            Me.columnStudentID.MaxLength = 50
            Me.columnSchoolID.AllowDBNull = false
            Me.columnSchoolID.MaxLength = 50
            Me.columnAmount.AllowDBNull = false
            Me.columnCredit.AllowDBNull = false
            Me.columnClassName.AllowDBNull = false
            Me.columnClassName.MaxLength = 50
            Me.columnStudentName.ReadOnly = true
            Me.columnStudentName.MaxLength = 453
            Me.columnClassID.MaxLength = 50
            Me.columnTermID.MaxLength = 50
            Me.columnTermName.AllowDBNull = false
            Me.columnTermName.MaxLength = 50
            Me.columnYearID.AllowDBNull = false
            Me.columnYearID.MaxLength = 50
            Me.columnAcademicYear.AllowDBNull = false
            Me.columnAcademicYear.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewrptBalanceBFwdRow() As rptBalanceBFwdRow
            Return CType(Me.NewRow,rptBalanceBFwdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New rptBalanceBFwdRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(rptBalanceBFwdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent rptBalanceBFwdRowChanged(Me, New rptBalanceBFwdRowChangeEvent(CType(e.Row,rptBalanceBFwdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent rptBalanceBFwdRowChanging(Me, New rptBalanceBFwdRowChangeEvent(CType(e.Row,rptBalanceBFwdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent rptBalanceBFwdRowDeleted(Me, New rptBalanceBFwdRowChangeEvent(CType(e.Row,rptBalanceBFwdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent rptBalanceBFwdRowDeleting(Me, New rptBalanceBFwdRowChangeEvent(CType(e.Row,rptBalanceBFwdRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoverptBalanceBFwdRow(ByVal row As rptBalanceBFwdRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class

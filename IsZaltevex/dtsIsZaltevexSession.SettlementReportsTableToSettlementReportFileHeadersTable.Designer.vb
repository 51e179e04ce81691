Option Strict Off
Option Explicit On

Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabSettlementReportsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettlementReportsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabSettlementReportsRow(ByVal row As tabSettlementReportsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabSettlementReportsRow( _
                    ByVal SettlementFileNo As Integer,  _
                    ByVal SettlementDate As Date,  _
                    ByVal Decade As Integer,  _
                    ByVal DateFrom As Date,  _
                    ByVal DateTo As Date,  _
                    ByVal TotalPaymentAmount As Decimal,  _
                    ByVal ScontoAmountFullVAT16 As Decimal,  _
                    ByVal ScontoAmountRedVAT5 As Decimal,  _
                    ByVal ScontoAmountFullVAT19 As Decimal,  _
                    ByVal ScontoAmountRedVAT7 As Decimal,  _
                    ByVal ScontoAmountNoVAT As Decimal,  _
                    ByVal ScontoTotalAmount As Decimal,  _
                    ByVal PaymentDate As Date,  _
                    ByVal ArchiveFolder As String,  _
                    ByVal ImportDate As Date,  _
                    ByVal ImportSource As String,  _
                    ByVal DatevBatchDate As Date,  _
                    ByVal DatevBatchName As String,  _
                    ByVal ZIPFileName As String,  _
                    ByVal DatevFileName As String,  _
                    ByVal DatevImportedDate As Date,  _
                    ByVal MappedComplete As Boolean,  _
                    ByVal LogFileName As String,  _
                    ByVal SortOrder As Integer,  _
                    ByVal TotalStatus As Integer,  _
                    ByVal TotalStatusInfo As String,  _
                    ByVal KeepInView As Boolean,  _
                    ByVal DatevImportProtocol As String,  _
                    ByVal DatevKrStapVProtocol As String) As tabSettlementReportsRow
            Dim rowtabSettlementReportsRow As tabSettlementReportsRow = CType(Me.NewRow,tabSettlementReportsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, SettlementFileNo, SettlementDate, Decade, DateFrom, DateTo, TotalPaymentAmount, ScontoAmountFullVAT16, ScontoAmountRedVAT5, ScontoAmountFullVAT19, ScontoAmountRedVAT7, ScontoAmountNoVAT, ScontoTotalAmount, PaymentDate, ArchiveFolder, ImportDate, ImportSource, DatevBatchDate, DatevBatchName, ZIPFileName, DatevFileName, DatevImportedDate, MappedComplete, LogFileName, SortOrder, TotalStatus, TotalStatusInfo, KeepInView, DatevImportProtocol, DatevKrStapVProtocol}
            rowtabSettlementReportsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabSettlementReportsRow)
            Return rowtabSettlementReportsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As tabSettlementReportsRow
            Return CType(Me.Rows.Find(New Object() {ID}),tabSettlementReportsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tabSettlementReportsDataTable = CType(MyBase.Clone,tabSettlementReportsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabSettlementReportsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSettlementFileNo = MyBase.Columns("SettlementFileNo")
            Me.columnSettlementDate = MyBase.Columns("SettlementDate")
            Me.columnDecade = MyBase.Columns("Decade")
            Me.columnDateFrom = MyBase.Columns("DateFrom")
            Me.columnDateTo = MyBase.Columns("DateTo")
            Me.columnTotalPaymentAmount = MyBase.Columns("TotalPaymentAmount")
            Me.columnScontoAmountFullVAT16 = MyBase.Columns("ScontoAmountFullVAT16")
            Me.columnScontoAmountRedVAT5 = MyBase.Columns("ScontoAmountRedVAT5")
            Me.columnScontoAmountFullVAT19 = MyBase.Columns("ScontoAmountFullVAT19")
            Me.columnScontoAmountRedVAT7 = MyBase.Columns("ScontoAmountRedVAT7")
            Me.columnScontoAmountNoVAT = MyBase.Columns("ScontoAmountNoVAT")
            Me.columnScontoTotalAmount = MyBase.Columns("ScontoTotalAmount")
            Me.columnPaymentDate = MyBase.Columns("PaymentDate")
            Me.columnArchiveFolder = MyBase.Columns("ArchiveFolder")
            Me.columnImportDate = MyBase.Columns("ImportDate")
            Me.columnImportSource = MyBase.Columns("ImportSource")
            Me.columnDatevBatchDate = MyBase.Columns("DatevBatchDate")
            Me.columnDatevBatchName = MyBase.Columns("DatevBatchName")
            Me.columnZIPFileName = MyBase.Columns("ZIPFileName")
            Me.columnDatevFileName = MyBase.Columns("DatevFileName")
            Me.columnDatevImportedDate = MyBase.Columns("DatevImportedDate")
            Me.columnMappedComplete = MyBase.Columns("MappedComplete")
            Me.columnLogFileName = MyBase.Columns("LogFileName")
            Me.columnSortOrder = MyBase.Columns("SortOrder")
            Me.columnTotalStatus = MyBase.Columns("TotalStatus")
            Me.columnTotalStatusInfo = MyBase.Columns("TotalStatusInfo")
            Me.columnKeepInView = MyBase.Columns("KeepInView")
            Me.columnDatevImportProtocol = MyBase.Columns("DatevImportProtocol")
            Me.columnDatevKrStapVProtocol = MyBase.Columns("DatevKrStapVProtocol")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSettlementFileNo = New Global.System.Data.DataColumn("SettlementFileNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettlementFileNo)
            Me.columnSettlementDate = New Global.System.Data.DataColumn("SettlementDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettlementDate)
            Me.columnDecade = New Global.System.Data.DataColumn("Decade", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecade)
            Me.columnDateFrom = New Global.System.Data.DataColumn("DateFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateFrom)
            Me.columnDateTo = New Global.System.Data.DataColumn("DateTo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateTo)
            Me.columnTotalPaymentAmount = New Global.System.Data.DataColumn("TotalPaymentAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPaymentAmount)
            Me.columnScontoAmountFullVAT16 = New Global.System.Data.DataColumn("ScontoAmountFullVAT16", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountFullVAT16)
            Me.columnScontoAmountRedVAT5 = New Global.System.Data.DataColumn("ScontoAmountRedVAT5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountRedVAT5)
            Me.columnScontoAmountFullVAT19 = New Global.System.Data.DataColumn("ScontoAmountFullVAT19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountFullVAT19)
            Me.columnScontoAmountRedVAT7 = New Global.System.Data.DataColumn("ScontoAmountRedVAT7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountRedVAT7)
            Me.columnScontoAmountNoVAT = New Global.System.Data.DataColumn("ScontoAmountNoVAT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountNoVAT)
            Me.columnScontoTotalAmount = New Global.System.Data.DataColumn("ScontoTotalAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoTotalAmount)
            Me.columnPaymentDate = New Global.System.Data.DataColumn("PaymentDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaymentDate)
            Me.columnArchiveFolder = New Global.System.Data.DataColumn("ArchiveFolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArchiveFolder)
            Me.columnImportDate = New Global.System.Data.DataColumn("ImportDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportDate)
            Me.columnImportSource = New Global.System.Data.DataColumn("ImportSource", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportSource)
            Me.columnDatevBatchDate = New Global.System.Data.DataColumn("DatevBatchDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevBatchDate)
            Me.columnDatevBatchName = New Global.System.Data.DataColumn("DatevBatchName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevBatchName)
            Me.columnZIPFileName = New Global.System.Data.DataColumn("ZIPFileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZIPFileName)
            Me.columnDatevFileName = New Global.System.Data.DataColumn("DatevFileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevFileName)
            Me.columnDatevImportedDate = New Global.System.Data.DataColumn("DatevImportedDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevImportedDate)
            Me.columnMappedComplete = New Global.System.Data.DataColumn("MappedComplete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMappedComplete)
            Me.columnLogFileName = New Global.System.Data.DataColumn("LogFileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLogFileName)
            Me.columnSortOrder = New Global.System.Data.DataColumn("SortOrder", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortOrder)
            Me.columnTotalStatus = New Global.System.Data.DataColumn("TotalStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalStatus)
            Me.columnTotalStatusInfo = New Global.System.Data.DataColumn("TotalStatusInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalStatusInfo)
            Me.columnKeepInView = New Global.System.Data.DataColumn("KeepInView", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKeepInView)
            Me.columnDatevImportProtocol = New Global.System.Data.DataColumn("DatevImportProtocol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevImportProtocol)
            Me.columnDatevKrStapVProtocol = New Global.System.Data.DataColumn("DatevKrStapVProtocol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatevKrStapVProtocol)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabSettlementReportsRow() As tabSettlementReportsRow
            Return CType(Me.NewRow,tabSettlementReportsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabSettlementReportsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tabSettlementReportsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tabSettlementReportsRowChangedEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportsRowChanged(Me, New tabSettlementReportsRowChangeEvent(CType(e.Row,tabSettlementReportsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tabSettlementReportsRowChangingEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportsRowChanging(Me, New tabSettlementReportsRowChangeEvent(CType(e.Row,tabSettlementReportsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabSettlementReportsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportsRowDeleted(Me, New tabSettlementReportsRowChangeEvent(CType(e.Row,tabSettlementReportsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabSettlementReportsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportsRowDeleting(Me, New tabSettlementReportsRowChangeEvent(CType(e.Row,tabSettlementReportsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabSettlementReportsRow(ByVal row As tabSettlementReportsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dtsIsZaltevexSession = New dtsIsZaltevexSession()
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
            attribute2.FixedValue = "tabSettlementReportsDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tabSettlementReportFileHeadersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettlementReportFileHeadersRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSettlementReportID As Global.System.Data.DataColumn
        
        Private columnSatzart As Global.System.Data.DataColumn
        
        Private columnAnlageDatum As Global.System.Data.DataColumn
        
        Private columnDateiKZ As Global.System.Data.DataColumn
        
        Private columnLfdNr As Global.System.Data.DataColumn
        
        Private columnMitgliedsNr As Global.System.Data.DataColumn
        
        Private columnDateiVersion As Global.System.Data.DataColumn
        
        Private columnAbrechnungsNr As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tabSettlementReportFileHeaders"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SettlementReportIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSettlementReportID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SatzartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSatzart
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportFileHeadersRowChanging As tabSettlementReportFileHeadersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportFileHeadersRowChanged As tabSettlementReportFileHeadersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportFileHeadersRowDeleting As tabSettlementReportFileHeadersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportFileHeadersRowDeleted As tabSettlementReportFileHeadersRowChangeEventHandler
        
    End Class
    
End Class

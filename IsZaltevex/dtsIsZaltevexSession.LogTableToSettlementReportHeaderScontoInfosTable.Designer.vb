Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabLogDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabLogRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tabLogRowChangedEvent) Is Nothing) Then
                RaiseEvent tabLogRowChanged(Me, New tabLogRowChangeEvent(CType(e.Row,tabLogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tabLogRowChangingEvent) Is Nothing) Then
                RaiseEvent tabLogRowChanging(Me, New tabLogRowChangeEvent(CType(e.Row,tabLogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabLogRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabLogRowDeleted(Me, New tabLogRowChangeEvent(CType(e.Row,tabLogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabLogRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabLogRowDeleting(Me, New tabLogRowChangeEvent(CType(e.Row,tabLogRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabLogRow(ByVal row As tabLogRow)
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
            attribute2.FixedValue = "tabLogDataTable"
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
    Partial Public Class tabSettlementReportHeaderScontoInfosDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettlementReportHeaderScontoInfosRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSettlementReportHeaderID As Global.System.Data.DataColumn
        
        Private columnRechnungsnummer As Global.System.Data.DataColumn
        
        Private columnRechnungsdatum As Global.System.Data.DataColumn
        
        Private columnScontoAmountFullVAT19 As Global.System.Data.DataColumn
        
        Private columnScontoAmountRedVAT7 As Global.System.Data.DataColumn
        
        Private columnScontoAmountFullVAT16 As Global.System.Data.DataColumn
        
        Private columnScontoAmountRedVAT5 As Global.System.Data.DataColumn
        
        Private columnScontoAmountNoVAT As Global.System.Data.DataColumn
        
        Private columnScontoTotalAmount As Global.System.Data.DataColumn
        
        Private columnInvalidateInfo As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tabSettlementReportHeaderScontoInfos"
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
        Public ReadOnly Property SettlementReportHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSettlementReportHeaderID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RechnungsnummerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungsnummer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RechnungsdatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungsdatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAmountFullVAT19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAmountFullVAT19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAmountRedVAT7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAmountRedVAT7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAmountFullVAT16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAmountFullVAT16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAmountRedVAT5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAmountRedVAT5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAmountNoVATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAmountNoVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoTotalAmountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoTotalAmount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property InvalidateInfoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvalidateInfo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabSettlementReportHeaderScontoInfosRow
            Get
                Return CType(Me.Rows(index),tabSettlementReportHeaderScontoInfosRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeaderScontoInfosRowChanging As tabSettlementReportHeaderScontoInfosRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeaderScontoInfosRowChanged As tabSettlementReportHeaderScontoInfosRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeaderScontoInfosRowDeleting As tabSettlementReportHeaderScontoInfosRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeaderScontoInfosRowDeleted As tabSettlementReportHeaderScontoInfosRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabSettlementReportHeaderScontoInfosRow(ByVal row As tabSettlementReportHeaderScontoInfosRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabSettlementReportHeaderScontoInfosRow(ByVal parenttabSettlementReportHeadersRowByFK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos As tabSettlementReportHeadersRow, ByVal Rechnungsnummer As Long, ByVal Rechnungsdatum As Date, ByVal ScontoAmountFullVAT19 As Decimal, ByVal ScontoAmountRedVAT7 As Decimal, ByVal ScontoAmountFullVAT16 As Decimal, ByVal ScontoAmountRedVAT5 As Decimal, ByVal ScontoAmountNoVAT As Decimal, ByVal ScontoTotalAmount As Decimal, ByVal InvalidateInfo As String) As tabSettlementReportHeaderScontoInfosRow
            Dim rowtabSettlementReportHeaderScontoInfosRow As tabSettlementReportHeaderScontoInfosRow = CType(Me.NewRow,tabSettlementReportHeaderScontoInfosRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Rechnungsnummer, Rechnungsdatum, ScontoAmountFullVAT19, ScontoAmountRedVAT7, ScontoAmountFullVAT16, ScontoAmountRedVAT5, ScontoAmountNoVAT, ScontoTotalAmount, InvalidateInfo}
            If (Not (parenttabSettlementReportHeadersRowByFK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos) Is Nothing) Then
                columnValuesArray(1) = parenttabSettlementReportHeadersRowByFK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos(0)
            End If
            rowtabSettlementReportHeaderScontoInfosRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabSettlementReportHeaderScontoInfosRow)
            Return rowtabSettlementReportHeaderScontoInfosRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As tabSettlementReportHeaderScontoInfosRow
            Return CType(Me.Rows.Find(New Object() {ID}),tabSettlementReportHeaderScontoInfosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tabSettlementReportHeaderScontoInfosDataTable = CType(MyBase.Clone,tabSettlementReportHeaderScontoInfosDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabSettlementReportHeaderScontoInfosDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSettlementReportHeaderID = MyBase.Columns("SettlementReportHeaderID")
            Me.columnRechnungsnummer = MyBase.Columns("Rechnungsnummer")
            Me.columnRechnungsdatum = MyBase.Columns("Rechnungsdatum")
            Me.columnScontoAmountFullVAT19 = MyBase.Columns("ScontoAmountFullVAT19")
            Me.columnScontoAmountRedVAT7 = MyBase.Columns("ScontoAmountRedVAT7")
            Me.columnScontoAmountFullVAT16 = MyBase.Columns("ScontoAmountFullVAT16")
            Me.columnScontoAmountRedVAT5 = MyBase.Columns("ScontoAmountRedVAT5")
            Me.columnScontoAmountNoVAT = MyBase.Columns("ScontoAmountNoVAT")
            Me.columnScontoTotalAmount = MyBase.Columns("ScontoTotalAmount")
            Me.columnInvalidateInfo = MyBase.Columns("InvalidateInfo")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSettlementReportHeaderID = New Global.System.Data.DataColumn("SettlementReportHeaderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettlementReportHeaderID)
            Me.columnRechnungsnummer = New Global.System.Data.DataColumn("Rechnungsnummer", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnungsnummer)
            Me.columnRechnungsdatum = New Global.System.Data.DataColumn("Rechnungsdatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRechnungsdatum)
            Me.columnScontoAmountFullVAT19 = New Global.System.Data.DataColumn("ScontoAmountFullVAT19", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountFullVAT19)
            Me.columnScontoAmountRedVAT7 = New Global.System.Data.DataColumn("ScontoAmountRedVAT7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountRedVAT7)
            Me.columnScontoAmountFullVAT16 = New Global.System.Data.DataColumn("ScontoAmountFullVAT16", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountFullVAT16)
            Me.columnScontoAmountRedVAT5 = New Global.System.Data.DataColumn("ScontoAmountRedVAT5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountRedVAT5)
            Me.columnScontoAmountNoVAT = New Global.System.Data.DataColumn("ScontoAmountNoVAT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoAmountNoVAT)
            Me.columnScontoTotalAmount = New Global.System.Data.DataColumn("ScontoTotalAmount", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScontoTotalAmount)
            Me.columnInvalidateInfo = New Global.System.Data.DataColumn("InvalidateInfo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvalidateInfo)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnSettlementReportHeaderID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabSettlementReportHeaderScontoInfosRow() As tabSettlementReportHeaderScontoInfosRow
            Return CType(Me.NewRow,tabSettlementReportHeaderScontoInfosRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabSettlementReportHeaderScontoInfosRow(builder)
        End Function
        
    End Class
    
End Class

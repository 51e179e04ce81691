Option Strict Off
Option Explicit On

Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabSettlementReportFileHeadersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettlementReportFileHeadersRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AnlageDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnlageDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DateiKZColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateiKZ
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LfdNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLfdNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MitgliedsNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMitgliedsNr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property DateiVersionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateiVersion
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property AbrechnungsNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbrechnungsNr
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabSettlementReportFileHeadersRow
            Get
                Return CType(Me.Rows(index),tabSettlementReportFileHeadersRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabSettlementReportFileHeadersRow(ByVal row As tabSettlementReportFileHeadersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabSettlementReportFileHeadersRow(ByVal parenttabSettlementReportsRowByFK_tabSettlementReports_tabSettlementReportFileHeaders As tabSettlementReportsRow, ByVal Satzart As String, ByVal AnlageDatum As Date, ByVal DateiKZ As String, ByVal LfdNr As Integer, ByVal MitgliedsNr As Integer, ByVal DateiVersion As String, ByVal AbrechnungsNr As String) As tabSettlementReportFileHeadersRow
            Dim rowtabSettlementReportFileHeadersRow As tabSettlementReportFileHeadersRow = CType(Me.NewRow,tabSettlementReportFileHeadersRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Satzart, AnlageDatum, DateiKZ, LfdNr, MitgliedsNr, DateiVersion, AbrechnungsNr}
            If (Not (parenttabSettlementReportsRowByFK_tabSettlementReports_tabSettlementReportFileHeaders) Is Nothing) Then
                columnValuesArray(1) = parenttabSettlementReportsRowByFK_tabSettlementReports_tabSettlementReportFileHeaders(0)
            End If
            rowtabSettlementReportFileHeadersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabSettlementReportFileHeadersRow)
            Return rowtabSettlementReportFileHeadersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As tabSettlementReportFileHeadersRow
            Return CType(Me.Rows.Find(New Object() {ID}),tabSettlementReportFileHeadersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tabSettlementReportFileHeadersDataTable = CType(MyBase.Clone,tabSettlementReportFileHeadersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabSettlementReportFileHeadersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSettlementReportID = MyBase.Columns("SettlementReportID")
            Me.columnSatzart = MyBase.Columns("Satzart")
            Me.columnAnlageDatum = MyBase.Columns("AnlageDatum")
            Me.columnDateiKZ = MyBase.Columns("DateiKZ")
            Me.columnLfdNr = MyBase.Columns("LfdNr")
            Me.columnMitgliedsNr = MyBase.Columns("MitgliedsNr")
            Me.columnDateiVersion = MyBase.Columns("DateiVersion")
            Me.columnAbrechnungsNr = MyBase.Columns("AbrechnungsNr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSettlementReportID = New Global.System.Data.DataColumn("SettlementReportID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettlementReportID)
            Me.columnSatzart = New Global.System.Data.DataColumn("Satzart", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSatzart)
            Me.columnAnlageDatum = New Global.System.Data.DataColumn("AnlageDatum", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnlageDatum)
            Me.columnDateiKZ = New Global.System.Data.DataColumn("DateiKZ", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateiKZ)
            Me.columnLfdNr = New Global.System.Data.DataColumn("LfdNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLfdNr)
            Me.columnMitgliedsNr = New Global.System.Data.DataColumn("MitgliedsNr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMitgliedsNr)
            Me.columnDateiVersion = New Global.System.Data.DataColumn("DateiVersion", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateiVersion)
            Me.columnAbrechnungsNr = New Global.System.Data.DataColumn("AbrechnungsNr", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAbrechnungsNr)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnSettlementReportID.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function NewtabSettlementReportFileHeadersRow() As tabSettlementReportFileHeadersRow
            Return CType(Me.NewRow,tabSettlementReportFileHeadersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabSettlementReportFileHeadersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tabSettlementReportFileHeadersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tabSettlementReportFileHeadersRowChangedEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportFileHeadersRowChanged(Me, New tabSettlementReportFileHeadersRowChangeEvent(CType(e.Row,tabSettlementReportFileHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tabSettlementReportFileHeadersRowChangingEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportFileHeadersRowChanging(Me, New tabSettlementReportFileHeadersRowChangeEvent(CType(e.Row,tabSettlementReportFileHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tabSettlementReportFileHeadersRowDeletedEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportFileHeadersRowDeleted(Me, New tabSettlementReportFileHeadersRowChangeEvent(CType(e.Row,tabSettlementReportFileHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tabSettlementReportFileHeadersRowDeletingEvent) Is Nothing) Then
                RaiseEvent tabSettlementReportFileHeadersRowDeleting(Me, New tabSettlementReportFileHeadersRowChangeEvent(CType(e.Row,tabSettlementReportFileHeadersRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub RemovetabSettlementReportFileHeadersRow(ByVal row As tabSettlementReportFileHeadersRow)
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
            attribute2.FixedValue = "tabSettlementReportFileHeadersDataTable"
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
    Partial Public Class tabSettlementReportHeadersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettlementReportHeadersRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnSettlementReportFileHeaderID As Global.System.Data.DataColumn
        
        Private columnSatzart As Global.System.Data.DataColumn
        
        Private columnILN_Nr_LIeferant As Global.System.Data.DataColumn
        
        Private columnLieferantenNr As Global.System.Data.DataColumn
        
        Private columnLieferantenName As Global.System.Data.DataColumn
        
        Private columnRechnungsNummerLieferant As Global.System.Data.DataColumn
        
        Private columnRechnungsNrOpZuordnung As Global.System.Data.DataColumn
        
        Private columnRechnungsnummer As Global.System.Data.DataColumn
        
        Private columnRechnungsdatum As Global.System.Data.DataColumn
        
        Private columnWaehrung As Global.System.Data.DataColumn
        
        Private columnNetto_MWST_ohne As Global.System.Data.DataColumn
        
        Private columnNetto_MWST_halb As Global.System.Data.DataColumn
        
        Private columnMSWT_halb As Global.System.Data.DataColumn
        
        Private columnNetto_MWST_voll As Global.System.Data.DataColumn
        
        Private columnMWST_voll As Global.System.Data.DataColumn
        
        Private columnBruttoBetrag As Global.System.Data.DataColumn
        
        Private columnSkontierfaehigerBetrag As Global.System.Data.DataColumn
        
        Private columnSkontoBetrag As Global.System.Data.DataColumn
        
        Private columnBuchungsdatum As Global.System.Data.DataColumn
        
        Private columnFreifeld1 As Global.System.Data.DataColumn
        
        Private columnFreifeld2 As Global.System.Data.DataColumn
        
        Private columnFreifeld3 As Global.System.Data.DataColumn
        
        Private columnFreifeld4 As Global.System.Data.DataColumn
        
        Private columnFreifeld5 As Global.System.Data.DataColumn
        
        Private columnFreifeld6 As Global.System.Data.DataColumn
        
        Private columnFreifeld7 As Global.System.Data.DataColumn
        
        Private columnFreifeld8 As Global.System.Data.DataColumn
        
        Private columnFreifeld9 As Global.System.Data.DataColumn
        
        Private columnFreifeld10 As Global.System.Data.DataColumn
        
        Private columnSkontoDatum As Global.System.Data.DataColumn
        
        Private columnSkontoProzent As Global.System.Data.DataColumn
        
        Private columnValutaDatum As Global.System.Data.DataColumn
        
        Private columnAbrechnungszuschlag1 As Global.System.Data.DataColumn
        
        Private columnAbrechnungszuschlag2 As Global.System.Data.DataColumn
        
        Private columnAbrechnungszuschlag3 As Global.System.Data.DataColumn
        
        Private columnAbrechnungszuschlag4 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tabSettlementReportHeaders"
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
        Public ReadOnly Property SettlementReportFileHeaderIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSettlementReportFileHeaderID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SatzartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSatzart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ILN_Nr_LIeferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnILN_Nr_LIeferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LieferantenNrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLieferantenNr
            End Get
        End Property
        
    End Class
    
End Class

Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabDatevOPDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabDatevOPRow)
        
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
            attribute2.FixedValue = "tabDatevOPDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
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
    Partial Public Class tabAccountSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabAccountSettingsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCreditorsNoCircleStart As Global.System.Data.DataColumn
        
        Private columnCreditorsNoCircleEnd As Global.System.Data.DataColumn
        
        Private columnScontoFullVATBookingKey19 As Global.System.Data.DataColumn
        
        Private columnScontoAccountFullVAT19 As Global.System.Data.DataColumn
        
        Private columnScontoCostCenterFullVAT19 As Global.System.Data.DataColumn
        
        Private columnScontoRedVATBookingKey7 As Global.System.Data.DataColumn
        
        Private columnScontoAccountRedVAT7 As Global.System.Data.DataColumn
        
        Private columnScontoCostCenterRedVAT7 As Global.System.Data.DataColumn
        
        Private columnScontoNoVATBookingKey As Global.System.Data.DataColumn
        
        Private columnScontoAccountNoVAT As Global.System.Data.DataColumn
        
        Private columnScontoCostCenterNoVAT As Global.System.Data.DataColumn
        
        Private columnClearanceAccount As Global.System.Data.DataColumn
        
        Private columnUnmappablesAccount As Global.System.Data.DataColumn
        
        Private columnScontoFullVATBookingKey16 As Global.System.Data.DataColumn
        
        Private columnScontoAccountFullVAT16 As Global.System.Data.DataColumn
        
        Private columnScontoCostCenterFullVAT16 As Global.System.Data.DataColumn
        
        Private columnScontoRedVATBookingKey5 As Global.System.Data.DataColumn
        
        Private columnScontoAccountRedVAT5 As Global.System.Data.DataColumn
        
        Private columnScontoCostCenterRedVAT5 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tabAccountSettings"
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
        Public ReadOnly Property CreditorsNoCircleStartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditorsNoCircleStart
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property CreditorsNoCircleEndColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreditorsNoCircleEnd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoFullVATBookingKey19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoFullVATBookingKey19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAccountFullVAT19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAccountFullVAT19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoCostCenterFullVAT19Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoCostCenterFullVAT19
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoRedVATBookingKey7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoRedVATBookingKey7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAccountRedVAT7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAccountRedVAT7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoCostCenterRedVAT7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoCostCenterRedVAT7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoNoVATBookingKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoNoVATBookingKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAccountNoVATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAccountNoVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoCostCenterNoVATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoCostCenterNoVAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ClearanceAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClearanceAccount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property UnmappablesAccountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnmappablesAccount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoFullVATBookingKey16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoFullVATBookingKey16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAccountFullVAT16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAccountFullVAT16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoCostCenterFullVAT16Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoCostCenterFullVAT16
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoRedVATBookingKey5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoRedVATBookingKey5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoAccountRedVAT5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoAccountRedVAT5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ScontoCostCenterRedVAT5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnScontoCostCenterRedVAT5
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabAccountSettingsRow
            Get
                Return CType(Me.Rows(index),tabAccountSettingsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabAccountSettingsRowChanging As tabAccountSettingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabAccountSettingsRowChanged As tabAccountSettingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabAccountSettingsRowDeleting As tabAccountSettingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabAccountSettingsRowDeleted As tabAccountSettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabAccountSettingsRow(ByVal row As tabAccountSettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabAccountSettingsRow( _
                    ByVal ID As Integer,  _
                    ByVal CreditorsNoCircleStart As Integer,  _
                    ByVal CreditorsNoCircleEnd As Integer,  _
                    ByVal ScontoFullVATBookingKey19 As Integer,  _
                    ByVal ScontoAccountFullVAT19 As Integer,  _
                    ByVal ScontoCostCenterFullVAT19 As String,  _
                    ByVal ScontoRedVATBookingKey7 As Integer,  _
                    ByVal ScontoAccountRedVAT7 As Integer,  _
                    ByVal ScontoCostCenterRedVAT7 As String,  _
                    ByVal ScontoNoVATBookingKey As Integer,  _
                    ByVal ScontoAccountNoVAT As Integer,  _
                    ByVal ScontoCostCenterNoVAT As String,  _
                    ByVal ClearanceAccount As Integer,  _
                    ByVal UnmappablesAccount As Integer,  _
                    ByVal ScontoFullVATBookingKey16 As Integer,  _
                    ByVal ScontoAccountFullVAT16 As Integer,  _
                    ByVal ScontoCostCenterFullVAT16 As String,  _
                    ByVal ScontoRedVATBookingKey5 As Integer,  _
                    ByVal ScontoAccountRedVAT5 As Integer,  _
                    ByVal ScontoCostCenterRedVAT5 As String) As tabAccountSettingsRow
            Dim rowtabAccountSettingsRow As tabAccountSettingsRow = CType(Me.NewRow,tabAccountSettingsRow)
            Dim columnValuesArray() As Object = New Object() {ID, CreditorsNoCircleStart, CreditorsNoCircleEnd, ScontoFullVATBookingKey19, ScontoAccountFullVAT19, ScontoCostCenterFullVAT19, ScontoRedVATBookingKey7, ScontoAccountRedVAT7, ScontoCostCenterRedVAT7, ScontoNoVATBookingKey, ScontoAccountNoVAT, ScontoCostCenterNoVAT, ClearanceAccount, UnmappablesAccount, ScontoFullVATBookingKey16, ScontoAccountFullVAT16, ScontoCostCenterFullVAT16, ScontoRedVATBookingKey5, ScontoAccountRedVAT5, ScontoCostCenterRedVAT5}
            rowtabAccountSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabAccountSettingsRow)
            Return rowtabAccountSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As tabAccountSettingsRow
            Return CType(Me.Rows.Find(New Object() {ID}),tabAccountSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tabAccountSettingsDataTable = CType(MyBase.Clone,tabAccountSettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabAccountSettingsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCreditorsNoCircleStart = MyBase.Columns("CreditorsNoCircleStart")
            Me.columnCreditorsNoCircleEnd = MyBase.Columns("CreditorsNoCircleEnd")
            Me.columnScontoFullVATBookingKey19 = MyBase.Columns("ScontoFullVATBookingKey19")
            Me.columnScontoAccountFullVAT19 = MyBase.Columns("ScontoAccountFullVAT19")
            Me.columnScontoCostCenterFullVAT19 = MyBase.Columns("ScontoCostCenterFullVAT19")
            Me.columnScontoRedVATBookingKey7 = MyBase.Columns("ScontoRedVATBookingKey7")
            Me.columnScontoAccountRedVAT7 = MyBase.Columns("ScontoAccountRedVAT7")
            Me.columnScontoCostCenterRedVAT7 = MyBase.Columns("ScontoCostCenterRedVAT7")
            Me.columnScontoNoVATBookingKey = MyBase.Columns("ScontoNoVATBookingKey")
            Me.columnScontoAccountNoVAT = MyBase.Columns("ScontoAccountNoVAT")
            Me.columnScontoCostCenterNoVAT = MyBase.Columns("ScontoCostCenterNoVAT")
            Me.columnClearanceAccount = MyBase.Columns("ClearanceAccount")
            Me.columnUnmappablesAccount = MyBase.Columns("UnmappablesAccount")
            Me.columnScontoFullVATBookingKey16 = MyBase.Columns("ScontoFullVATBookingKey16")
            Me.columnScontoAccountFullVAT16 = MyBase.Columns("ScontoAccountFullVAT16")
            Me.columnScontoCostCenterFullVAT16 = MyBase.Columns("ScontoCostCenterFullVAT16")
            Me.columnScontoRedVATBookingKey5 = MyBase.Columns("ScontoRedVATBookingKey5")
            Me.columnScontoAccountRedVAT5 = MyBase.Columns("ScontoAccountRedVAT5")
            Me.columnScontoCostCenterRedVAT5 = MyBase.Columns("ScontoCostCenterRedVAT5")
        End Sub
        
    End Class
    
End Class

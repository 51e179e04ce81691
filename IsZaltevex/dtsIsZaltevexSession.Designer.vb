Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dtsIsZaltevexSession"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Private tabletabDataBaseVersion As tabDataBaseVersionDataTable
    
    Private tabletabPriretroSettings As tabPriretroSettingsDataTable
    
    Private tabletabDatevOP As tabDatevOPDataTable
    
    Private tabletabAccountSettings As tabAccountSettingsDataTable
    
    Private tabletabDatevSettings As tabDatevSettingsDataTable
    
    Private tabletabSettlementReports As tabSettlementReportsDataTable
    
    Private tabletabSettlementReportFileHeaders As tabSettlementReportFileHeadersDataTable
    
    Private tabletabSettlementReportHeaders As tabSettlementReportHeadersDataTable
    
    Private tabletabLog As tabLogDataTable
    
    Private tabletabSettlementReportHeaderScontoInfos As tabSettlementReportHeaderScontoInfosDataTable
    
    Private tabletabVoucherNoCompareDirectionsShadow As tabVoucherNoCompareDirectionsShadowDataTable
    
    Private tabletabDatevBookings As tabDatevBookingsDataTable
    
    Private tabletabMandateSettings As tabMandateSettingsDataTable
    
    Private relationFK_tabVoucherNoCompareDirectionsShadow_tabDatevSettings As Global.System.Data.DataRelation
    
    Private relationFK_tabSettlementReports_tabSettlementReportFileHeaders As Global.System.Data.DataRelation
    
    Private relationFK_tabSettlementReportFileHeaders_tabSettlementReportHeaders As Global.System.Data.DataRelation
    
    Private relationFK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tabDataBaseVersion")) Is Nothing) Then
                MyBase.Tables.Add(New tabDataBaseVersionDataTable(ds.Tables("tabDataBaseVersion")))
            End If
            If (Not (ds.Tables("tabPriretroSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabPriretroSettingsDataTable(ds.Tables("tabPriretroSettings")))
            End If
            If (Not (ds.Tables("tabDatevOP")) Is Nothing) Then
                MyBase.Tables.Add(New tabDatevOPDataTable(ds.Tables("tabDatevOP")))
            End If
            If (Not (ds.Tables("tabAccountSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabAccountSettingsDataTable(ds.Tables("tabAccountSettings")))
            End If
            If (Not (ds.Tables("tabDatevSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabDatevSettingsDataTable(ds.Tables("tabDatevSettings")))
            End If
            If (Not (ds.Tables("tabSettlementReports")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportsDataTable(ds.Tables("tabSettlementReports")))
            End If
            If (Not (ds.Tables("tabSettlementReportFileHeaders")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportFileHeadersDataTable(ds.Tables("tabSettlementReportFileHeaders")))
            End If
            If (Not (ds.Tables("tabSettlementReportHeaders")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportHeadersDataTable(ds.Tables("tabSettlementReportHeaders")))
            End If
            If (Not (ds.Tables("tabLog")) Is Nothing) Then
                MyBase.Tables.Add(New tabLogDataTable(ds.Tables("tabLog")))
            End If
            If (Not (ds.Tables("tabSettlementReportHeaderScontoInfos")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportHeaderScontoInfosDataTable(ds.Tables("tabSettlementReportHeaderScontoInfos")))
            End If
            If (Not (ds.Tables("tabVoucherNoCompareDirectionsShadow")) Is Nothing) Then
                MyBase.Tables.Add(New tabVoucherNoCompareDirectionsShadowDataTable(ds.Tables("tabVoucherNoCompareDirectionsShadow")))
            End If
            If (Not (ds.Tables("tabDatevBookings")) Is Nothing) Then
                MyBase.Tables.Add(New tabDatevBookingsDataTable(ds.Tables("tabDatevBookings")))
            End If
            If (Not (ds.Tables("tabMandateSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabMandateSettingsDataTable(ds.Tables("tabMandateSettings")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabDataBaseVersion() As tabDataBaseVersionDataTable
        Get
            Return Me.tabletabDataBaseVersion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabPriretroSettings() As tabPriretroSettingsDataTable
        Get
            Return Me.tabletabPriretroSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabDatevOP() As tabDatevOPDataTable
        Get
            Return Me.tabletabDatevOP
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabAccountSettings() As tabAccountSettingsDataTable
        Get
            Return Me.tabletabAccountSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabDatevSettings() As tabDatevSettingsDataTable
        Get
            Return Me.tabletabDatevSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabSettlementReports() As tabSettlementReportsDataTable
        Get
            Return Me.tabletabSettlementReports
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabSettlementReportFileHeaders() As tabSettlementReportFileHeadersDataTable
        Get
            Return Me.tabletabSettlementReportFileHeaders
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabSettlementReportHeaders() As tabSettlementReportHeadersDataTable
        Get
            Return Me.tabletabSettlementReportHeaders
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabLog() As tabLogDataTable
        Get
            Return Me.tabletabLog
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabSettlementReportHeaderScontoInfos() As tabSettlementReportHeaderScontoInfosDataTable
        Get
            Return Me.tabletabSettlementReportHeaderScontoInfos
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabVoucherNoCompareDirectionsShadow() As tabVoucherNoCompareDirectionsShadowDataTable
        Get
            Return Me.tabletabVoucherNoCompareDirectionsShadow
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabDatevBookings() As tabDatevBookingsDataTable
        Get
            Return Me.tabletabDatevBookings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tabMandateSettings() As tabMandateSettingsDataTable
        Get
            Return Me.tabletabMandateSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dtsIsZaltevexSession = CType(MyBase.Clone,dtsIsZaltevexSession)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tabDataBaseVersion")) Is Nothing) Then
                MyBase.Tables.Add(New tabDataBaseVersionDataTable(ds.Tables("tabDataBaseVersion")))
            End If
            If (Not (ds.Tables("tabPriretroSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabPriretroSettingsDataTable(ds.Tables("tabPriretroSettings")))
            End If
            If (Not (ds.Tables("tabDatevOP")) Is Nothing) Then
                MyBase.Tables.Add(New tabDatevOPDataTable(ds.Tables("tabDatevOP")))
            End If
            If (Not (ds.Tables("tabAccountSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabAccountSettingsDataTable(ds.Tables("tabAccountSettings")))
            End If
            If (Not (ds.Tables("tabDatevSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabDatevSettingsDataTable(ds.Tables("tabDatevSettings")))
            End If
            If (Not (ds.Tables("tabSettlementReports")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportsDataTable(ds.Tables("tabSettlementReports")))
            End If
            If (Not (ds.Tables("tabSettlementReportFileHeaders")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportFileHeadersDataTable(ds.Tables("tabSettlementReportFileHeaders")))
            End If
            If (Not (ds.Tables("tabSettlementReportHeaders")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportHeadersDataTable(ds.Tables("tabSettlementReportHeaders")))
            End If
            If (Not (ds.Tables("tabLog")) Is Nothing) Then
                MyBase.Tables.Add(New tabLogDataTable(ds.Tables("tabLog")))
            End If
            If (Not (ds.Tables("tabSettlementReportHeaderScontoInfos")) Is Nothing) Then
                MyBase.Tables.Add(New tabSettlementReportHeaderScontoInfosDataTable(ds.Tables("tabSettlementReportHeaderScontoInfos")))
            End If
            If (Not (ds.Tables("tabVoucherNoCompareDirectionsShadow")) Is Nothing) Then
                MyBase.Tables.Add(New tabVoucherNoCompareDirectionsShadowDataTable(ds.Tables("tabVoucherNoCompareDirectionsShadow")))
            End If
            If (Not (ds.Tables("tabDatevBookings")) Is Nothing) Then
                MyBase.Tables.Add(New tabDatevBookingsDataTable(ds.Tables("tabDatevBookings")))
            End If
            If (Not (ds.Tables("tabMandateSettings")) Is Nothing) Then
                MyBase.Tables.Add(New tabMandateSettingsDataTable(ds.Tables("tabMandateSettings")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletabDataBaseVersion = CType(MyBase.Tables("tabDataBaseVersion"),tabDataBaseVersionDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabDataBaseVersion) Is Nothing) Then
                Me.tabletabDataBaseVersion.InitVars
            End If
        End If
        Me.tabletabPriretroSettings = CType(MyBase.Tables("tabPriretroSettings"),tabPriretroSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabPriretroSettings) Is Nothing) Then
                Me.tabletabPriretroSettings.InitVars
            End If
        End If
        Me.tabletabDatevOP = CType(MyBase.Tables("tabDatevOP"),tabDatevOPDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabDatevOP) Is Nothing) Then
                Me.tabletabDatevOP.InitVars
            End If
        End If
        Me.tabletabAccountSettings = CType(MyBase.Tables("tabAccountSettings"),tabAccountSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabAccountSettings) Is Nothing) Then
                Me.tabletabAccountSettings.InitVars
            End If
        End If
        Me.tabletabDatevSettings = CType(MyBase.Tables("tabDatevSettings"),tabDatevSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabDatevSettings) Is Nothing) Then
                Me.tabletabDatevSettings.InitVars
            End If
        End If
        Me.tabletabSettlementReports = CType(MyBase.Tables("tabSettlementReports"),tabSettlementReportsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabSettlementReports) Is Nothing) Then
                Me.tabletabSettlementReports.InitVars
            End If
        End If
        Me.tabletabSettlementReportFileHeaders = CType(MyBase.Tables("tabSettlementReportFileHeaders"),tabSettlementReportFileHeadersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabSettlementReportFileHeaders) Is Nothing) Then
                Me.tabletabSettlementReportFileHeaders.InitVars
            End If
        End If
        Me.tabletabSettlementReportHeaders = CType(MyBase.Tables("tabSettlementReportHeaders"),tabSettlementReportHeadersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabSettlementReportHeaders) Is Nothing) Then
                Me.tabletabSettlementReportHeaders.InitVars
            End If
        End If
        Me.tabletabLog = CType(MyBase.Tables("tabLog"),tabLogDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabLog) Is Nothing) Then
                Me.tabletabLog.InitVars
            End If
        End If
        Me.tabletabSettlementReportHeaderScontoInfos = CType(MyBase.Tables("tabSettlementReportHeaderScontoInfos"),tabSettlementReportHeaderScontoInfosDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabSettlementReportHeaderScontoInfos) Is Nothing) Then
                Me.tabletabSettlementReportHeaderScontoInfos.InitVars
            End If
        End If
        Me.tabletabVoucherNoCompareDirectionsShadow = CType(MyBase.Tables("tabVoucherNoCompareDirectionsShadow"),tabVoucherNoCompareDirectionsShadowDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabVoucherNoCompareDirectionsShadow) Is Nothing) Then
                Me.tabletabVoucherNoCompareDirectionsShadow.InitVars
            End If
        End If
        Me.tabletabDatevBookings = CType(MyBase.Tables("tabDatevBookings"),tabDatevBookingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabDatevBookings) Is Nothing) Then
                Me.tabletabDatevBookings.InitVars
            End If
        End If
        Me.tabletabMandateSettings = CType(MyBase.Tables("tabMandateSettings"),tabMandateSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletabMandateSettings) Is Nothing) Then
                Me.tabletabMandateSettings.InitVars
            End If
        End If
        Me.relationFK_tabVoucherNoCompareDirectionsShadow_tabDatevSettings = Me.Relations("FK_tabVoucherNoCompareDirectionsShadow_tabDatevSettings")
        Me.relationFK_tabSettlementReports_tabSettlementReportFileHeaders = Me.Relations("FK_tabSettlementReports_tabSettlementReportFileHeaders")
        Me.relationFK_tabSettlementReportFileHeaders_tabSettlementReportHeaders = Me.Relations("FK_tabSettlementReportFileHeaders_tabSettlementReportHeaders")
        Me.relationFK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos = Me.Relations("FK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos")
    End Sub
    
End Class

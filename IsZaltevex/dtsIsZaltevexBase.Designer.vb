Option Strict Off
Option Explicit On

'''<summary>
'''Typisiertes DataSet der mandantenübergreifenden Datenbank (IsZaltevexDatabase.xml).
'''Tabellen- und Spaltennamen müssen zu IsZaltevexUpdater passen, der dieselbe Datei untypisiert liest.
'''Tabellen und Spalten werden über ihren Namen gelesen, damit Clone/ReadXml keine veralteten Verweise hinterlassen.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dtsIsZaltevexBase
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dtsIsZaltevexBase"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dtsIsZaltevexBase.xsd"
        Me.EnforceConstraints = true
        MyBase.Tables.Add(New tabMandateListDataTable())
        MyBase.Tables.Add(New tabGeneralSettingsDataTable())
        MyBase.Tables.Add(New tabDataBaseVersionDataTable())
        MyBase.Tables.Add(New tabVoucherNoCompareDirectionsDataTable())
        MyBase.Tables.Add(New tabDatevVoucher1MaxLenDataTable())
    End Sub

    Public ReadOnly Property tabMandateList() As tabMandateListDataTable
        Get
            Return CType(MyBase.Tables("tabMandateList"),tabMandateListDataTable)
        End Get
    End Property

    Public ReadOnly Property tabGeneralSettings() As tabGeneralSettingsDataTable
        Get
            Return CType(MyBase.Tables("tabGeneralSettings"),tabGeneralSettingsDataTable)
        End Get
    End Property

    Public ReadOnly Property tabDataBaseVersion() As tabDataBaseVersionDataTable
        Get
            Return CType(MyBase.Tables("tabDataBaseVersion"),tabDataBaseVersionDataTable)
        End Get
    End Property

    Public ReadOnly Property tabVoucherNoCompareDirections() As tabVoucherNoCompareDirectionsDataTable
        Get
            Return CType(MyBase.Tables("tabVoucherNoCompareDirections"),tabVoucherNoCompareDirectionsDataTable)
        End Get
    End Property

    Public ReadOnly Property tabDatevVoucher1MaxLen() As tabDatevVoucher1MaxLenDataTable
        Get
            Return CType(MyBase.Tables("tabDatevVoucher1MaxLen"),tabDatevVoucher1MaxLenDataTable)
        End Get
    End Property

#Region "tabMandateList"
    Public Class tabMandateListDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabMandateListRow)

        Public Sub New()
            MyBase.New
            Me.TableName = "tabMandateList"
            Dim columnMandateID As New Global.System.Data.DataColumn("MandateID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(columnMandateID)
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MandateName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MandateNo", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {columnMandateID}, true))
            columnMandateID.AllowDBNull = false
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Sub AddtabMandateListRow(ByVal row As tabMandateListRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByMandateID(ByVal MandateID As Integer) As tabMandateListRow
            Return CType(Me.Rows.Find(New Object() {MandateID}),tabMandateListRow)
        End Function

        Public Function NewtabMandateListRow() As tabMandateListRow
            Return CType(Me.NewRow,tabMandateListRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabMandateListRow(builder)
        End Function
    End Class

    Public Class tabMandateListRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property MandateID() As Integer
            Get
                Return CType(Me("MandateID"),Integer)
            End Get
            Set
                Me("MandateID") = value
            End Set
        End Property

        Public Property MandateName() As String
            Get
                Return CType(Me("MandateName"),String)
            End Get
            Set
                Me("MandateName") = value
            End Set
        End Property

        Public Property MandateNo() As Integer
            Get
                Return CType(Me("MandateNo"),Integer)
            End Get
            Set
                Me("MandateNo") = value
            End Set
        End Property
    End Class
#End Region

#Region "tabGeneralSettings"
    '''<summary>
    '''Keine weiteren Spalten (auch keine ID): GeneralSettings.Validate prüft jede Spalte und wirft bei unbekannten Namen.
    '''</summary>
    Public Class tabGeneralSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabGeneralSettingsRow)

        Public Sub New()
            MyBase.New
            Me.TableName = "tabGeneralSettings"
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ixnoviaWebServicesTimeout", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ProxyIP", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ProxyPort", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ProxyUserName", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ProxyPassword", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MandateDeletePassword", GetType(String), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("FtpTimeout", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        Public Function NewtabGeneralSettingsRow() As tabGeneralSettingsRow
            Return CType(Me.NewRow,tabGeneralSettingsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabGeneralSettingsRow(builder)
        End Function
    End Class

    Public Class tabGeneralSettingsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ixnoviaWebServicesTimeout() As Integer
            Get
                Return CType(Me("ixnoviaWebServicesTimeout"),Integer)
            End Get
            Set
                Me("ixnoviaWebServicesTimeout") = value
            End Set
        End Property

        Public Property ProxyIP() As String
            Get
                Return CType(Me("ProxyIP"),String)
            End Get
            Set
                Me("ProxyIP") = value
            End Set
        End Property

        Public Property ProxyPort() As Integer
            Get
                Return CType(Me("ProxyPort"),Integer)
            End Get
            Set
                Me("ProxyPort") = value
            End Set
        End Property

        Public Property ProxyUserName() As String
            Get
                Return CType(Me("ProxyUserName"),String)
            End Get
            Set
                Me("ProxyUserName") = value
            End Set
        End Property

        Public Property ProxyPassword() As String
            Get
                Return CType(Me("ProxyPassword"),String)
            End Get
            Set
                Me("ProxyPassword") = value
            End Set
        End Property

        Public Property MandateDeletePassword() As String
            Get
                Return CType(Me("MandateDeletePassword"),String)
            End Get
            Set
                Me("MandateDeletePassword") = value
            End Set
        End Property

        Public Property FtpTimeout() As Integer
            Get
                Return CType(Me("FtpTimeout"),Integer)
            End Get
            Set
                Me("FtpTimeout") = value
            End Set
        End Property
    End Class
#End Region

#Region "tabDataBaseVersion"
    Public Class tabDataBaseVersionDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabDataBaseVersionRow)

        Public Sub New()
            MyBase.New
            Me.TableName = "tabDataBaseVersion"
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Version", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        Public Function AddtabDataBaseVersionRow(ByVal Version As String) As tabDataBaseVersionRow
            Dim row As tabDataBaseVersionRow = CType(Me.NewRow,tabDataBaseVersionRow)
            row.ItemArray = New Object() {Version}
            Me.Rows.Add(row)
            Return row
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabDataBaseVersionRow(builder)
        End Function
    End Class

    Public Class tabDataBaseVersionRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
#End Region

#Region "tabVoucherNoCompareDirections"
    Public Class tabVoucherNoCompareDirectionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabVoucherNoCompareDirectionsRow)

        Public Sub New()
            MyBase.New
            Me.TableName = "tabVoucherNoCompareDirections"
            MyBase.Columns.Add(New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
            MyBase.Columns.Add(New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        Public Function AddtabVoucherNoCompareDirectionsRow(ByVal ID As Integer, ByVal Description As String) As tabVoucherNoCompareDirectionsRow
            Dim row As tabVoucherNoCompareDirectionsRow = CType(Me.NewRow,tabVoucherNoCompareDirectionsRow)
            row.ItemArray = New Object() {ID, Description}
            Me.Rows.Add(row)
            Return row
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabVoucherNoCompareDirectionsRow(builder)
        End Function
    End Class

    Public Class tabVoucherNoCompareDirectionsRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
#End Region

#Region "tabDatevVoucher1MaxLen"
    Public Class tabDatevVoucher1MaxLenDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabDatevVoucher1MaxLenRow)

        Public Sub New()
            MyBase.New
            Me.TableName = "tabDatevVoucher1MaxLen"
            MyBase.Columns.Add(New Global.System.Data.DataColumn("MaxLen", GetType(Integer), Nothing, Global.System.Data.MappingType.Element))
        End Sub

        Public Function AddtabDatevVoucher1MaxLenRow(ByVal MaxLen As Integer) As tabDatevVoucher1MaxLenRow
            Dim row As tabDatevVoucher1MaxLenRow = CType(Me.NewRow,tabDatevVoucher1MaxLenRow)
            row.ItemArray = New Object() {MaxLen}
            Me.Rows.Add(row)
            Return row
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tabDatevVoucher1MaxLenRow(builder)
        End Function
    End Class

    Public Class tabDatevVoucher1MaxLenRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
#End Region

End Class

Option Strict Off
Option Explicit On

Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabSettlementReportHeadersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tabSettlementReportHeadersRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property LieferantenNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLieferantenName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RechnungsNummerLieferantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungsNummerLieferant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property RechnungsNrOpZuordnungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRechnungsNrOpZuordnung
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
        Public ReadOnly Property WaehrungColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWaehrung
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Netto_MWST_ohneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetto_MWST_ohne
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Netto_MWST_halbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetto_MWST_halb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MSWT_halbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMSWT_halb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Netto_MWST_vollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNetto_MWST_voll
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property MWST_vollColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMWST_voll
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BruttoBetragColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBruttoBetrag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SkontierfaehigerBetragColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkontierfaehigerBetrag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SkontoBetragColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkontoBetrag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property BuchungsdatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuchungsdatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Freifeld10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFreifeld10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SkontoDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkontoDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property SkontoProzentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSkontoProzent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property ValutaDatumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValutaDatum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Abrechnungszuschlag1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbrechnungszuschlag1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Abrechnungszuschlag2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbrechnungszuschlag2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Abrechnungszuschlag3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbrechnungszuschlag3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public ReadOnly Property Abrechnungszuschlag4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAbrechnungszuschlag4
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tabSettlementReportHeadersRow
            Get
                Return CType(Me.Rows(index),tabSettlementReportHeadersRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeadersRowChanging As tabSettlementReportHeadersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeadersRowChanged As tabSettlementReportHeadersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeadersRowDeleting As tabSettlementReportHeadersRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Event tabSettlementReportHeadersRowDeleted As tabSettlementReportHeadersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Sub AddtabSettlementReportHeadersRow(ByVal row As tabSettlementReportHeadersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overloads Function AddtabSettlementReportHeadersRow(ByVal parenttabSettlementReportFileHeadersRowByFK_tabSettlementReportFileHeaders_tabSettlementReportHeaders As tabSettlementReportFileHeadersRow, ByVal Satzart As String, ByVal ILN_Nr_LIeferant As Long, ByVal LieferantenNr As Long, ByVal LieferantenName As String, ByVal RechnungsNummerLieferant As String, ByVal RechnungsNrOpZuordnung As String, ByVal Rechnungsnummer As Long, ByVal Rechnungsdatum As Date, ByVal Waehrung As String, ByVal Netto_MWST_ohne As Decimal, ByVal Netto_MWST_halb As Decimal, ByVal MSWT_halb As Decimal, ByVal Netto_MWST_voll As Decimal, ByVal MWST_voll As Decimal, ByVal BruttoBetrag As Decimal, ByVal SkontierfaehigerBetrag As Decimal, ByVal SkontoBetrag As Decimal, ByVal Buchungsdatum As Date, ByVal Freifeld1 As String, ByVal Freifeld2 As String, ByVal Freifeld3 As String, ByVal Freifeld4 As String, ByVal Freifeld5 As String, ByVal Freifeld6 As String, ByVal Freifeld7 As String, ByVal Freifeld8 As String, ByVal Freifeld9 As String, ByVal Freifeld10 As String, ByVal SkontoDatum As Date, ByVal SkontoProzent As Decimal, ByVal ValutaDatum As Date, ByVal Abrechnungszuschlag1 As Decimal, ByVal Abrechnungszuschlag2 As Decimal, ByVal Abrechnungszuschlag3 As Decimal, ByVal Abrechnungszuschlag4 As Decimal) As tabSettlementReportHeadersRow
            Dim rowtabSettlementReportHeadersRow As tabSettlementReportHeadersRow = CType(Me.NewRow,tabSettlementReportHeadersRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, Satzart, ILN_Nr_LIeferant, LieferantenNr, LieferantenName, RechnungsNummerLieferant, RechnungsNrOpZuordnung, Rechnungsnummer, Rechnungsdatum, Waehrung, Netto_MWST_ohne, Netto_MWST_halb, MSWT_halb, Netto_MWST_voll, MWST_voll, BruttoBetrag, SkontierfaehigerBetrag, SkontoBetrag, Buchungsdatum, Freifeld1, Freifeld2, Freifeld3, Freifeld4, Freifeld5, Freifeld6, Freifeld7, Freifeld8, Freifeld9, Freifeld10, SkontoDatum, SkontoProzent, ValutaDatum, Abrechnungszuschlag1, Abrechnungszuschlag2, Abrechnungszuschlag3, Abrechnungszuschlag4}
            If (Not (parenttabSettlementReportFileHeadersRowByFK_tabSettlementReportFileHeaders_tabSettlementReportHeaders) Is Nothing) Then
                columnValuesArray(1) = parenttabSettlementReportFileHeadersRowByFK_tabSettlementReportFileHeaders_tabSettlementReportHeaders(0)
            End If
            rowtabSettlementReportHeadersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtabSettlementReportHeadersRow)
            Return rowtabSettlementReportHeadersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As tabSettlementReportHeadersRow
            Return CType(Me.Rows.Find(New Object() {ID}),tabSettlementReportHeadersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tabSettlementReportHeadersDataTable = CType(MyBase.Clone,tabSettlementReportHeadersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tabSettlementReportHeadersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSettlementReportFileHeaderID = MyBase.Columns("SettlementReportFileHeaderID")
            Me.columnSatzart = MyBase.Columns("Satzart")
            Me.columnILN_Nr_LIeferant = MyBase.Columns("ILN_Nr_LIeferant")
            Me.columnLieferantenNr = MyBase.Columns("LieferantenNr")
            Me.columnLieferantenName = MyBase.Columns("LieferantenName")
            Me.columnRechnungsNummerLieferant = MyBase.Columns("RechnungsNummerLieferant")
            Me.columnRechnungsNrOpZuordnung = MyBase.Columns("RechnungsNrOpZuordnung")
            Me.columnRechnungsnummer = MyBase.Columns("Rechnungsnummer")
            Me.columnRechnungsdatum = MyBase.Columns("Rechnungsdatum")
            Me.columnWaehrung = MyBase.Columns("Waehrung")
            Me.columnNetto_MWST_ohne = MyBase.Columns("Netto_MWST_ohne")
            Me.columnNetto_MWST_halb = MyBase.Columns("Netto_MWST_halb")
            Me.columnMSWT_halb = MyBase.Columns("MSWT_halb")
            Me.columnNetto_MWST_voll = MyBase.Columns("Netto_MWST_voll")
            Me.columnMWST_voll = MyBase.Columns("MWST_voll")
            Me.columnBruttoBetrag = MyBase.Columns("BruttoBetrag")
            Me.columnSkontierfaehigerBetrag = MyBase.Columns("SkontierfaehigerBetrag")
            Me.columnSkontoBetrag = MyBase.Columns("SkontoBetrag")
            Me.columnBuchungsdatum = MyBase.Columns("Buchungsdatum")
            Me.columnFreifeld1 = MyBase.Columns("Freifeld1")
            Me.columnFreifeld2 = MyBase.Columns("Freifeld2")
            Me.columnFreifeld3 = MyBase.Columns("Freifeld3")
            Me.columnFreifeld4 = MyBase.Columns("Freifeld4")
            Me.columnFreifeld5 = MyBase.Columns("Freifeld5")
            Me.columnFreifeld6 = MyBase.Columns("Freifeld6")
            Me.columnFreifeld7 = MyBase.Columns("Freifeld7")
            Me.columnFreifeld8 = MyBase.Columns("Freifeld8")
            Me.columnFreifeld9 = MyBase.Columns("Freifeld9")
            Me.columnFreifeld10 = MyBase.Columns("Freifeld10")
            Me.columnSkontoDatum = MyBase.Columns("SkontoDatum")
            Me.columnSkontoProzent = MyBase.Columns("SkontoProzent")
            Me.columnValutaDatum = MyBase.Columns("ValutaDatum")
            Me.columnAbrechnungszuschlag1 = MyBase.Columns("Abrechnungszuschlag1")
            Me.columnAbrechnungszuschlag2 = MyBase.Columns("Abrechnungszuschlag2")
            Me.columnAbrechnungszuschlag3 = MyBase.Columns("Abrechnungszuschlag3")
            Me.columnAbrechnungszuschlag4 = MyBase.Columns("Abrechnungszuschlag4")
        End Sub
        
    End Class
    
End Class

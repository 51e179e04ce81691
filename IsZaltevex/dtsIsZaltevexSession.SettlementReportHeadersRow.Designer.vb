Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabSettlementReportHeadersRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabSettlementReportHeaders = CType(Me.Table,tabSettlementReportHeadersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletabSettlementReportHeaders.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SettlementReportFileHeaderID() As Integer
            Get
                Return CType(Me(Me.tabletabSettlementReportHeaders.SettlementReportFileHeaderIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.SettlementReportFileHeaderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Satzart() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.SatzartColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Satzart' in table 'tabSettlementReportHeaders' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.SatzartColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ILN_Nr_LIeferant() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.ILN_Nr_LIeferantColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ILN_Nr_LIeferant' in table 'tabSettlementReportHeaders' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.ILN_Nr_LIeferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LieferantenNr() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.LieferantenNrColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LieferantenNr' in table 'tabSettlementReportHeaders' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.LieferantenNrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property LieferantenName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.LieferantenNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LieferantenName' in table 'tabSettlementReportHeaders' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.LieferantenNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RechnungsNummerLieferant() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.RechnungsNummerLieferantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RechnungsNummerLieferant' in table 'tabSettlementReportHeaders"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.RechnungsNummerLieferantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property RechnungsNrOpZuordnung() As String
            Get
                If Me.IsRechnungsNrOpZuordnungNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.RechnungsNrOpZuordnungColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.RechnungsNrOpZuordnungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Rechnungsnummer() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.RechnungsnummerColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rechnungsnummer' in table 'tabSettlementReportHeaders' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.RechnungsnummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Rechnungsdatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.RechnungsdatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rechnungsdatum' in table 'tabSettlementReportHeaders' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.RechnungsdatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Waehrung() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.WaehrungColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Waehrung' in table 'tabSettlementReportHeaders' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.WaehrungColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Netto_MWST_ohne() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Netto_MWST_ohneColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Netto_MWST_ohne' in table 'tabSettlementReportHeaders' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Netto_MWST_ohneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Netto_MWST_halb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Netto_MWST_halbColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Netto_MWST_halb' in table 'tabSettlementReportHeaders' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Netto_MWST_halbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MSWT_halb() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.MSWT_halbColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MSWT_halb' in table 'tabSettlementReportHeaders' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.MSWT_halbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Netto_MWST_voll() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Netto_MWST_vollColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Netto_MWST_voll' in table 'tabSettlementReportHeaders' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Netto_MWST_vollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property MWST_voll() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.MWST_vollColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MWST_voll' in table 'tabSettlementReportHeaders' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.MWST_vollColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BruttoBetrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.BruttoBetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BruttoBetrag' in table 'tabSettlementReportHeaders' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.BruttoBetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SkontierfaehigerBetrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.SkontierfaehigerBetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SkontierfaehigerBetrag' in table 'tabSettlementReportHeaders' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.SkontierfaehigerBetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SkontoBetrag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.SkontoBetragColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SkontoBetrag' in table 'tabSettlementReportHeaders' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.SkontoBetragColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Buchungsdatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.BuchungsdatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Buchungsdatum' in table 'tabSettlementReportHeaders' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.BuchungsdatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld1() As String
            Get
                If Me.IsFreifeld1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld1Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld2() As String
            Get
                If Me.IsFreifeld2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld2Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld3() As String
            Get
                If Me.IsFreifeld3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld3Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld4() As String
            Get
                If Me.IsFreifeld4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld4Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld5() As String
            Get
                If Me.IsFreifeld5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld5Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld6() As String
            Get
                If Me.IsFreifeld6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld6Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld7() As String
            Get
                If Me.IsFreifeld7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld7Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld8() As String
            Get
                If Me.IsFreifeld8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld8Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld9() As String
            Get
                If Me.IsFreifeld9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld9Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Freifeld10() As String
            Get
                If Me.IsFreifeld10Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Freifeld10Column),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Freifeld10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SkontoDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.SkontoDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SkontoDatum' in table 'tabSettlementReportHeaders' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.SkontoDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SkontoProzent() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.SkontoProzentColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SkontoProzent' in table 'tabSettlementReportHeaders' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.SkontoProzentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ValutaDatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.ValutaDatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ValutaDatum' in table 'tabSettlementReportHeaders' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.ValutaDatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Abrechnungszuschlag1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Abrechnungszuschlag1' in table 'tabSettlementReportHeaders' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Abrechnungszuschlag2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Abrechnungszuschlag2' in table 'tabSettlementReportHeaders' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Abrechnungszuschlag3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Abrechnungszuschlag3' in table 'tabSettlementReportHeaders' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Abrechnungszuschlag4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Abrechnungszuschlag4' in table 'tabSettlementReportHeaders' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaders.Abrechnungszuschlag4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tabSettlementReportFileHeadersRow() As tabSettlementReportFileHeadersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_tabSettlementReportFileHeaders_tabSettlementReportHeaders")),tabSettlementReportFileHeadersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_tabSettlementReportFileHeaders_tabSettlementReportHeaders"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsSatzartNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaders.SatzartColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetSatzartNull()
            Me(Me.tabletabSettlementReportHeaders.SatzartColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsILN_Nr_LIeferantNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaders.ILN_Nr_LIeferantColumn)
        End Function
        
    End Class
    
End Class

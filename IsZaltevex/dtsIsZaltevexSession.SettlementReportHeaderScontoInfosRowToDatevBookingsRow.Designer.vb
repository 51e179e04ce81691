Partial Public Class dtsIsZaltevexSession
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tabSettlementReportHeaderScontoInfosRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SettlementReportHeaderID() As Integer
            Get
                Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.SettlementReportHeaderIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.SettlementReportHeaderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Rechnungsnummer() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsnummerColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rechnungsnummer' in table 'tabSettlementReportHeaderScontoInfos' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsnummerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Rechnungsdatum() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsdatumColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rechnungsdatum' in table 'tabSettlementReportHeaderScontoInfos' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsdatumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAmountFullVAT19() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT19Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAmountFullVAT19' in table 'tabSettlementReportHeaderScont"& _ 
                            "oInfos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAmountRedVAT7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAmountRedVAT7' in table 'tabSettlementReportHeaderScontoIn"& _ 
                            "fos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAmountFullVAT16() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT16Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAmountFullVAT16' in table 'tabSettlementReportHeaderScont"& _ 
                            "oInfos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAmountRedVAT5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAmountRedVAT5' in table 'tabSettlementReportHeaderScontoIn"& _ 
                            "fos' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoAmountNoVAT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountNoVATColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoAmountNoVAT' in table 'tabSettlementReportHeaderScontoInfo"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountNoVATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoTotalAmount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoTotalAmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ScontoTotalAmount' in table 'tabSettlementReportHeaderScontoInfo"& _ 
                            "s' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoTotalAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property InvalidateInfo() As String
            Get
                If Me.IsInvalidateInfoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabSettlementReportHeaderScontoInfos.InvalidateInfoColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabSettlementReportHeaderScontoInfos.InvalidateInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property tabSettlementReportHeadersRow() As tabSettlementReportHeadersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos")),tabSettlementReportHeadersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FK_tabSettlementReportHeaders_tabSettlementReportHeaderScontoInfos"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRechnungsnummerNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsnummerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRechnungsnummerNull()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsnummerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsRechnungsdatumNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsdatumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetRechnungsdatumNull()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.RechnungsdatumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAmountFullVAT19Null() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAmountFullVAT19Null()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAmountRedVAT7Null() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT7Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAmountRedVAT7Null()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT7Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAmountFullVAT16Null() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAmountFullVAT16Null()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountFullVAT16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAmountRedVAT5Null() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAmountRedVAT5Null()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountRedVAT5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoAmountNoVATNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountNoVATColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoAmountNoVATNull()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoAmountNoVATColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsScontoTotalAmountNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.ScontoTotalAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetScontoTotalAmountNull()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.ScontoTotalAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsInvalidateInfoNull() As Boolean
            Return Me.IsNull(Me.tabletabSettlementReportHeaderScontoInfos.InvalidateInfoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetInvalidateInfoNull()
            Me(Me.tabletabSettlementReportHeaderScontoInfos.InvalidateInfoColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class tabVoucherNoCompareDirectionsShadowRow
        Inherits Global.System.Data.DataRow
        
        Private tabletabVoucherNoCompareDirectionsShadow As tabVoucherNoCompareDirectionsShadowDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabVoucherNoCompareDirectionsShadow = CType(Me.Table,tabVoucherNoCompareDirectionsShadowDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletabVoucherNoCompareDirectionsShadow.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabVoucherNoCompareDirectionsShadow.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function GettabDatevSettingsRows() As tabDatevSettingsRow()
            If (Me.Table.ChildRelations("FK_tabVoucherNoCompareDirectionsShadow_tabDatevSettings") Is Nothing) Then
                Return New tabDatevSettingsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("FK_tabVoucherNoCompareDirectionsShadow_tabDatevSettings")),tabDatevSettingsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tabDatevBookingsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletabDatevBookings As tabDatevBookingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletabDatevBookings = CType(Me.Table,tabDatevBookingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletabDatevBookings.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletabDatevBookings.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Amount() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevBookings.AmountColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'tabDatevBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevBookings.AmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property Account() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevBookings.AccountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Account' in table 'tabDatevBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevBookings.AccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BookingKey() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevBookings.BookingKeyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BookingKey' in table 'tabDatevBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevBookings.BookingKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ContraAccount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevBookings.ContraAccountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ContraAccount' in table 'tabDatevBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevBookings.ContraAccountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VoucherNo1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevBookings.VoucherNo1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherNo1' in table 'tabDatevBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevBookings.VoucherNo1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property VoucherDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletabDatevBookings.VoucherDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoucherDate' in table 'tabDatevBookings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletabDatevBookings.VoucherDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property CostCenter() As String
            Get
                If Me.IsCostCenterNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevBookings.CostCenterColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevBookings.CostCenterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property BookingText() As String
            Get
                If Me.IsBookingTextNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevBookings.BookingTextColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevBookings.BookingTextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property SourceInfo() As String
            Get
                If Me.IsSourceInfoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevBookings.SourceInfoColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevBookings.SourceInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property ScontoInvalidInfo() As String
            Get
                If Me.IsScontoInvalidInfoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevBookings.ScontoInvalidInfoColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevBookings.ScontoInvalidInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Property UnmappableInfo() As String
            Get
                If Me.IsUnmappableInfoNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tabletabDatevBookings.UnmappableInfoColumn),String)
                End If
            End Get
            Set
                Me(Me.tabletabDatevBookings.UnmappableInfoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevBookings.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAmountNull()
            Me(Me.tabletabDatevBookings.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsAccountNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevBookings.AccountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetAccountNull()
            Me(Me.tabletabDatevBookings.AccountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsBookingKeyNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevBookings.BookingKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetBookingKeyNull()
            Me(Me.tabletabDatevBookings.BookingKeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsContraAccountNull() As Boolean
            Return Me.IsNull(Me.tabletabDatevBookings.ContraAccountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetContraAccountNull()
            Me(Me.tabletabDatevBookings.ContraAccountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Function IsVoucherNo1Null() As Boolean
            Return Me.IsNull(Me.tabletabDatevBookings.VoucherNo1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
        Public Sub SetVoucherNo1Null()
            Me(Me.tabletabDatevBookings.VoucherNo1Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
